' Builds and maintains firmware image files for a radio configuration tool. It reads APP and IAP
' program binaries into 1 MiB staging buffers, copies them into the shared
' SoftAdjModule.FlashImage, and stamps model and ID bytes parsed from folder names. It then
' recomputes the APP checksum and writes renamed .la100 and .bin files. UpdateAllModels drives
' that batch, and SyncSoftwareVersions keeps one archive image per TID folder, taking whichever
' IAP or APP is newer by date and compile-time bytes via IsNewerVersion. FlashVerifyImage is a
' second working image: files are loaded into it, patched and saved back, so each
' LoadFileIntoBuffer call replaces what an earlier step left there.
Option Compare Text

''' <summary>
''' Option Compare Text above makes every = and &lt;&gt; between strings in this module
''' case-insensitive. So an updater Result of "ok" passes the "OK" check, and a folder prefix "jalnovex"
''' matches "JALNOVEX".
''' </summary>
Module JalnovexFirmware

#Region "Constants"

    ''' <summary>
    ''' JALNOVEX_APP_MODIFY_ADDR_FIR starts at the same address as JALNOVEX_MODEL_NAME_ADDR_FIR, so
    ''' the 128-byte model-name block FC00..FC7F lies at the start of the FC00..FEFF range these two
    ''' bounds enclose.
    ''' </summary>
    Public Const JALNOVEX_APP_MODIFY_ADDR_FIR As Integer = &HFC00  '存储APP升级时间的首地址(开始)
    Public Const JALNOVEX_APP_MODIFY_ADDR_LAST As Integer = &HFEFF  '存储APP升级时间的首地址(结尾)

    ''' <summary>
    ''' FC00..FC7F is 128 bytes, the same length LoadDefaultConfig passes to WriteEncodedString when
    ''' it stores the model folder name from JALNOVEX_MODEL_NAME_ADDR_FIR.
    ''' </summary>
    Public Const JALNOVEX_MODEL_NAME_ADDR_FIR As Integer = &HFC00   '存储型号名的首地址(开始地址)
    Public Const JALNOVEX_MODEL_NAME_ADDR_LAST As Integer = &HFC7F  '存储型号名的结尾地址
    ''' <summary>
    ''' The in-MCU start and the temporary flag area both begin at &amp;H80000. The out-of-MCU
    ''' start, &amp;H100000, equals 1 MiB, which UpdateAllModels also uses as the length of its
    ''' FlashImage backup array.
    ''' </summary>
    Public Const JALNOVEX_SPI_FLASH_IN_MCU_ADDR_FIR As Integer = &H80000 '内部存储的开始地址
    Public Const JALNOVEX_SPI_FLASH_OUT_MCU_ADDR_FIR As Integer = &H100000    '外部SPI存储的开始地址
    ''' <summary>
    ''' The flag area &amp;H80000..&amp;H80FFF and the data area &amp;H81000..&amp;H81FFF are each
    ''' &amp;H1000 = 4096 bytes long and adjoin with no gap.
    ''' </summary>
    Public Const JALNOVEX_TEMP_FLAG_FLASH_ADDR_FIR As Integer = &H80000 '临时存储的标志信息的开始地址
    Public Const JALNOVEX_TEMP_FLAG_FLASH_ADDR_LAST As Integer = &H80FFF '临时存储的标志信息的结尾地址
    Public Const JALNOVEX_TEMP_BUF_FLASH_ADDR_FIR As Integer = &H81000  '临时存储的数据的开始地址

    Public Const JALNOVEX_TEMP_BUF_FLASH_ADDR_LAST As Integer = &H81FFF '临时存储的数据的结尾地址
    ''' <summary>
    ''' Both folder constants end in a backslash because callers append a TID or UID and another
    ''' separator straight onto them with &amp;.
    ''' </summary>
    Public Const JALNOVEX_SOFT_C_DIR As String = "C:\RadioSoft\20230716\100\"   ' LCM软件的存储路径
    Public Const P040_SOFT_C_DIR As String = "C:\RadioSoft\20240909\48\"   ' P040软件的存储路径

    ''' <summary>
    ''' A long run of '#' characters, logged as a visual separator between batch stages in the
    ''' output list.
    ''' </summary>
    Public Const SEP_SORT_0 As String = "#################################################################################################################################################################################################################################"

#End Region

#Region "API functions"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 读取含有扩展字符的字符串
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
   (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 写入字符串
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
   (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32


#End Region

#Region "变量"

    Public ReservedCounter As Integer
    ''' <summary>
    ''' IapFolder is joined directly to a file name in LoadBinFiles, so it has to end with a path
    ''' separator.
    ''' </summary>
    Public IapFolder As String      '存储IAP软件的路径
    ''' <summary>
    ''' Names the INI file whose Config and ModifyTime sections UpdateAllModels reads and writes,
    ''' one numbered key per binary.
    ''' </summary>
    Public IniPath As String        '升级参数的存储路径
    Public BackupPath As String
    ''' <summary>
    ''' ModelByte, VersionByte and the three two-byte arrays below are filled by UpdateAllModels
    ''' from the model folder name and then written into FlashImage by LoadDefaultConfig.
    ''' LoadDefaultConfig therefore has to run after that parsing, or it stamps the values of
    ''' whichever model was parsed last.
    ''' </summary>
    Public ModelByte As Byte
    Public VersionByte As Byte
    ''' <summary>
    ''' When True, AppendLog and AppendErrorLog skip their 300 ms pause after each line, which
    ''' matters in UpdateAllModels where many lines are logged per model.
    ''' </summary>
    Public SilentMode As Boolean

    ''' <summary>
    ''' IapBuffer and AppBuffer are 1 MiB staging copies addressed like FlashImage. LoadBinFiles
    ''' writes program bytes at their image offsets, and CopyIapBuffer/CopyAppBuffer move the
    ''' matching ranges across.
    ''' </summary>
    Public IapBuffer(&H100000 - 1) As Byte   ' IAP程序缓冲区
    Public AppBuffer(&H100000 - 1) As Byte   ' APP程序缓冲区
    ''' <summary>
    ''' SaveBuffer holds &amp;H10000 = 65536 bytes: the first 64 KiB of FlashImage written out as a
    ''' .bin file. Its length also caps how much archive data UpdateDataFolderFiles copies.
    ''' </summary>
    Public SaveBuffer(&HFFFF) As Byte

    ''' <summary>
    ''' For IdBytes and SecondaryBytes, index 0 takes the later two hex characters of its field in
    ''' the folder name and index 1 the earlier two, so each pair is stored low byte first.
    ''' </summary>
    Public IdBytes(1) As Byte
    Public SecondaryBytes(1) As Byte
    Public FlagBytes(1) As Byte


#End Region


#Region "公用函数"

    ''' <summary>
    ''' 得到当前时间
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNowTimeStamp() As Long
        ' Builds the current time as a 14-digit yyyyMMddHHmmss string. On any error, a message is
        ' shown and the string of zeros converts to a Long 0, which sorts before every real stamp.
        On Error GoTo lblError
        Dim strNow As String

        strNow = "" _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Year), "0", 4) _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Month), "0", 2) _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Day), "0", 2) _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Hour), "0", 2) _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Minute), "0", 2) _
                 & SoftAdjModule.PadLeftString(CStr(DateTime.Now.Second), "0", 2)
        ' The digits are read as hexadecimal so that Hex() of the result gives the same digit
        ' string back, which is how UpdateAllModels stores it. Because every decimal digit is
        ' below 16, two such values compare in the same order as the times they encode.
        Return (Val("&H" & strNow))
lblError:
        ErrorHint.ShowErrorHint("modCommonFunc->GetNowTime_YmdHms")
        Return ("00000000000000")
    End Function


    ''' <summary>
    ''' 得到当前时间
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNowTimeString() As String
        ' Same 14-digit yyyyMMddHHmmss layout as GetNowTimeStamp but kept as text. Each field is
        ' zero-padded to a fixed width, so the string length never varies.
        Dim strNowTime As String

        strNowTime = "" _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Year), "0", 4) _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Month), "0", 2) _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Day), "0", 2) _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Hour), "0", 2) _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Minute), "0", 2) _
                + SoftAdjModule.PadLeftString(CStr(DateTime.Now.Second), "0", 2)
        Return (strNowTime)
    End Function


    ''' <summary>
    ''' 得到文件的修改时间(年月日时分秒)
    ''' </summary>
    ''' <param name="strPath">文件路径</param>
    ''' <returns>正常返回对应的时间, 发生异常返回99999999</returns>
    ''' <remarks></remarks>
    Public Function GetFileModifyTime(ByVal strPath As String) As String
        Dim strTime As String
        ' Pads each field of the file's last-write time to a fixed width, giving yyyyMMddHHmmss,
        ' which UpdateAllModels reads as hex and compares with the stored ModifyTime. On an error,
        ' the eight-character fallback is returned instead of a 14-digit value.
        On Error GoTo lblError

        strTime = SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Year), "0", 4) _
                      & SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Month), "0", 2) _
                      & SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Day), "0", 2) _
                      & SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Hour), "0", 2) _
                      & SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Minute), "0", 2) _
                      & SoftAdjModule.PadLeftString(CStr(System.IO.File.GetLastWriteTime(strPath).Second), "0", 2)

        GetFileModifyTime = strTime
        Exit Function
lblError:
        ErrorHint.ShowErrorHint("modCommonFunc->GetFileModifyTime")
        GetFileModifyTime = "99999999"
    End Function


    ''' <summary>
    ''' 输出一行提示信息
    ''' </summary>
    ''' <param name="strHint"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AppendLog(ByVal strHint As String) As Boolean
        ' Appends a line to the output list and selects it, which scrolls the list so the newest
        ' line stays in view. Outside SilentMode each line then waits 300 ms. Any error, such as
        ' the list not being available, returns False instead of raising.
        On Error GoTo lblError
        frmHexConvOp.listboxHexConvOp_0.Items.Add(strHint)
        frmHexConvOp.listboxHexConvOp_0.SelectedIndex = frmHexConvOp.listboxHexConvOp_0.Items.Count - 1
        If (SilentMode = False) Then   ' 非静默模式下, 每行提示后稍作等待
            Call RadioMain.DelayMilliseconds(300, 1)
        End If
        Return (True)
lblError:
        Return (False)
    End Function

    ''' <summary>
    ''' 输出一行错误提示信息
    ''' </summary>
    ''' <param name="strErrHint"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AppendErrorLog(ByVal strErrHint As String) As Boolean
        ' Takes the same steps as AppendLog: error lines go into the same list with no separate
        ' marking, and the same pause applies.
        On Error GoTo lblError
        frmHexConvOp.listboxHexConvOp_0.Items.Add(strErrHint)
        frmHexConvOp.listboxHexConvOp_0.SelectedIndex = frmHexConvOp.listboxHexConvOp_0.Items.Count - 1
        If (SilentMode = False) Then   ' 非静默模式下, 每行提示后稍作等待
            Call RadioMain.DelayMilliseconds(300, 1)
        End If
        Return (True)
lblError:
        Return (False)
    End Function

    ''' <summary>
    ''' 将APP和IAP的BIN文件中的程序读取到内存中
    ''' </summary>
    ''' <param name="strBinFilePath">APP的BIN文件的存储全路径</param>
    ''' <param name="strIapSort">IAP的序号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadBinFiles(ByVal strBinFilePath As String, ByVal strIapSort As String) As Boolean
        ' Reads the APP binary, then the IAP binary. Each is checked for size and for an accepted
        ' marker byte (&HE3 or &HE5) at a fixed offset before being copied into AppBuffer at
        ' ConfigFieldC or IapBuffer at ConfigFieldDv. A failed check only shows a message box and
        ' leaves that buffer as it was. The function returns True on every path, so the caller
        ' goes on with whatever the buffer held.
        Dim i As Integer
        Dim arrbytSrc() As Byte
        Dim strBinIapFilePath As String
        If (System.IO.File.Exists(strBinFilePath)) Then
            arrbytSrc = My.Computer.FileSystem.ReadAllBytes(strBinFilePath)
            ' 60416 is &HEC00 bytes and the marker offset &HEB1C lies inside it. The length test
            ' before the index keeps a short file from being read past its end; for example, a
            ' 1000-byte file is reported as the wrong chip.
            If (arrbytSrc.Count > 60416) Then
                MsgBox(strBinFilePath & " APP的Bin文件长度有误! 2024316_170108", MsgBoxStyle.Critical, StringTable.Texts(70))
            ElseIf (arrbytSrc.Count <= &HEB1C OrElse ((arrbytSrc(&HEB1C) <> &HE3) And (arrbytSrc(&HEB1C) <> &HE5))) Then
                MsgBox(strBinFilePath & " APP的Bin文件的芯片型号不对! 20240318_065812", MsgBoxStyle.Critical, StringTable.Texts(70))
            Else
                ' Byte i of the file lands at AppBuffer(ConfigFieldC + i), so ConfigFieldC plus
                ' the file length must stay within the 1 MiB buffer.
                For i = 0 To arrbytSrc.Count - 1
                    AppBuffer(ChannelParameters.ConfigFieldC + i) = arrbytSrc(i)
                Next
            End If
        Else
            MsgBox(strBinFilePath & " APP的Bin文件不存在! 2024316170154", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If


        ' strIapSort is the version ID taken from the model folder name, so each version selects
        ' its own IAP file inside IapFolder.
        strBinIapFilePath = IapFolder & strIapSort & "_IAP_JALNOVEX32F_MDK_SwToIo.bin"
        If (System.IO.File.Exists(strBinIapFilePath)) Then
            arrbytSrc = My.Computer.FileSystem.ReadAllBytes(strBinIapFilePath)
            ' 5120 is &H1400 bytes, and the marker at &H13AC is checked the same way as for the
            ' APP file.
            If (arrbytSrc.Count > 5120) Then
                MsgBox(strBinIapFilePath & " IAP的Bin文件长度有误! 2024316_165637", MsgBoxStyle.Critical, StringTable.Texts(70))
            ElseIf (arrbytSrc.Count <= &H13AC OrElse ((arrbytSrc(&H13AC) <> &HE3) And (arrbytSrc(&H13AC) <> &HE5))) Then
                MsgBox(strBinIapFilePath & " IAP的Bin文件的芯片型号不对! 20240318_075812", MsgBoxStyle.Critical, StringTable.Texts(70))
            Else
                ' 将其中有效的程序放到IAP缓冲区中
                For i = 0 To arrbytSrc.Count - 1
                    IapBuffer(ChannelParameters.ConfigFieldDv + i) = arrbytSrc(i)
                Next
            End If
        Else
            MsgBox(strBinIapFilePath & " 无法取出IAP的Bin文件! 2024316170206", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If


        Return True
    End Function


    ''' <summary>
    ''' 处理所有参数文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateAllModels() As Boolean
        ' Batch job driven by numbered keys in IniPath. For each listed binary whose last-write
        ' time is newer than its stored ModifyTime, it finds every model folder with the same VID
        ' and a version of &HE0 or higher. For each such folder it rebuilds the model image in
        ' FlashImage, saves a renamed .la100 and .bin, refreshes matching template files, and then
        ' records a new ModifyTime. FlashImage is backed up first and restored at the end, so the
        ' image open in memory is the same afterwards.
        Dim i As Integer
        Dim j As Integer
        Dim bNewFileReady As Boolean
        Dim bDefFileReady As Boolean
        Dim strSrcDir As String
        Dim strFileName As String
        Dim strVerId As String
        Dim strFileVid As String
        Dim strFilePath As String
        Dim strSrcVoltCut100Path As String
        Dim strDstVoltCut100Path As String
        Dim strDefVoltCut100Path As String
        Dim strVerIdWithLen As String
        Dim strFileModifyTime As String
        Dim strModelNameSufix As String
        Dim strCurTime As String
        Dim strKey As String
        Dim strAllFiles() As String
        ' arrbytBak has &H100000 elements (indices 0..&HFFFFF), the exact range copied in and out
        ' of FlashImage, so FlashImage must hold at least 1 MiB.
        Dim arrbytBak(JALNOVEX_SPI_FLASH_OUT_MCU_ADDR_FIR - 1) As Byte

        bDefFileReady = False
        For i = 0 To &HFFFFF   ' 备份缓冲区的参数
            arrbytBak(i) = SoftAdjModule.FlashImage(i)
        Next
        AppendLog("")
        AppendLog(SEP_SORT_0)
        AppendLog(DateTime.Now & "    开始处理,请稍候...")

        ' Keys run 10000000, 10000001 and so on. The loop ends at the first key that is empty or
        ' names a file that no longer exists, so a gap in the numbering hides every later entry.
        i = 0
        Do
            strKey = CStr(10000000 + i)
            strVerIdWithLen = IniFile.Config_ReadPath("Config", strKey, "", IniPath)
            i = i + 1
            If (strVerIdWithLen = "" Or Not System.IO.File.Exists(strVerIdWithLen)) Then
                Exit Do
            End If
            ' An absent ModifyTime entry reads as an empty string, which parses as 0, so a newly
            ' listed binary is processed on its first run.
            strCurTime = IniFile.Config_ReadPath("ModifyTime", strKey, "", IniPath)

            strFileModifyTime = GetFileModifyTime(strVerIdWithLen)
            ' Both times are 14-digit yyyyMMddHHmmss strings read as hex; since each digit is
            ' below 16, the numeric order matches the time order.
            If (CLng(Val("&H" & strFileModifyTime)) > CLng(Val("&H" & strCurTime))) Then   ' 文件时间, 比之前修改的大

                ' Characters 8 to 11 of the binary's file name form the VID that decides which
                ' model folders belong to this binary.
                strFileVid = Mid(System.IO.Path.GetFileName(strVerIdWithLen), 8, 4)

                strAllFiles = System.IO.Directory.GetDirectories("D:\Item\生产文件\自动生成文件_JALNOVEX")
                For Each strSrcDir In strAllFiles
                    strFileName = System.IO.Path.GetFileName(strSrcDir)
                    ' Model folder names are positional: characters 1-2 give VersionByte, 10-13
                    ' the ID bytes, 20-21 the version ID and 23-26 the VID, also split into the
                    ' secondary bytes. For example, F0 at characters 20-21 gives &HF0, which
                    ' passes the &HE0 floor.
                    Dim iVerId As Integer = CInt(Val("&H" & Mid(strFileName, 20, 2)))

                    If (strFileVid = Mid(strFileName, 23, 4) AndAlso iVerId >= &HE0) Then  ' 属于同一个VID, 且文件版本在 E0(V3.1) 以上

                        AppendLog("")
                        AppendLog(SEP_SORT_0)
                        AppendLog(DateTime.Now & "    处理机型: " & strFileName)

                        bNewFileReady = True

                        strVerId = Mid(strFileName, 20, 2)
                        ' Example: if characters 10-13 read 1234, IdBytes(0) = &H34 and IdBytes(1)
                        ' = &H12. LoadDefaultConfig writes them at ConfigFieldE+0/+1, and
                        ' SyncSoftwareVersions later names the archive folder Hex(E+1) & Hex(E+0)
                        ' = 1234, reproducing those characters.
                        IdBytes(0) = CByte(Val("&H" & Mid(strFileName, 12, 2)))
                        IdBytes(1) = CByte(Val("&H" & Mid(strFileName, 10, 2)))
                        ModelByte = CByte(Val("&H" & Mid(strFileName, 20, 2)))
                        ' SecondaryBytes splits the same four characters 23-26 that were matched
                        ' as the VID: 25-26 go to index 0 and 23-24 to index 1.
                        SecondaryBytes(0) = CByte(Val("&H" & Mid(strFileName, 25, 2)))
                        SecondaryBytes(1) = CByte(Val("&H" & Mid(strFileName, 23, 2)))

                        Dim bSearching As Boolean
                        Dim iTid As Integer
                        Dim iPos As Integer = 1
                        iTid = 0
                        bSearching = True
                        ' Scans the full folder path, not just the folder name, for the sixth
                        ' underscore. The six characters after it are taken, and their characters
                        ' 3-4 and 5-6 become FlagBytes(0) and (1). Underscores in parent folders
                        ' count toward the six. If fewer than six exist, FlagBytes keep the
                        ' previous model's values.
                        Do While (bSearching AndAlso iPos <= Len(strSrcDir))
                            If (Mid(strSrcDir, iPos, 1) = "_") Then
                                iTid = iTid + 1
                                If (iTid = 6) Then
                                    Dim strModelName As String = Mid(strSrcDir, iPos + 1, 6)
                                    FlagBytes(0) = CByte(Val("&H" & Mid(strModelName, 3, 2)))
                                    FlagBytes(1) = CByte(Val("&H" & Mid(strModelName, 5, 2)))
                                    bSearching = False
                                End If
                            End If
                            iPos = iPos + 1
                        Loop
                        ' VersionByte comes from the first two characters; a pair that isn't hex
                        ' makes Val return 0, so 0 is stored rather than an error raised.
                        VersionByte = CByte(Val("&H" & Mid(strFileName, 1, 2)))

                        ' GetFirstFileName returns an empty string when the default folder has no
                        ' .la100 file. strFilePath then points at the folder itself, the Exists
                        ' test below fails and the model is skipped.
                        strDefVoltCut100Path = GetFirstFileName(strSrcDir & "\默认文件\", ".la100")
                        strFilePath = strSrcDir & "\默认文件\" & strDefVoltCut100Path

                        If (System.IO.File.Exists(strFilePath) = False) Then   ' 没有这个文件
                            bDefFileReady = False
                            bNewFileReady = False
                        Else
                            bDefFileReady = True
                        End If


                        ' bDefFileReady is set by the branch above for every folder, so one
                        ' model's default file never carries over to the next.
                        If (bNewFileReady And bDefFileReady) Then   ' 新的文件已经准备好; 默认文件也已经准备好了
                            Dim bFindFileSize As Boolean = False
                            Dim iMulity As Long
                            Dim iFileLengthThis As Long
                            Dim iFileLength As Long = ByteCodec.GetFileLength(strFilePath)
                            ' Looks for a default file whose length is exactly n MiB plus 48
                            ' bytes, for n from 1 to 64. For example, 2,097,200 bytes matches n =
                            ' 2 and calls ApplyFileExtCfg(2097152). Any other length falls back to
                            ' LoadFileExtCfgSize.
                            For iMulity = 1 To 64   ' 最大64MB
                                iFileLengthThis = iMulity * 1024 * 1024
                                If (iFileLengthThis + 48) = iFileLength Then  ' 找到匹配的
                                    MultiMain.ApplyFileExtCfg(CInt(iFileLengthThis))
                                    bFindFileSize = True
                                    Exit For
                                End If
                            Next
                            If (bFindFileSize = False) Then
                                MultiMain.LoadFileExtCfgSize()
                            End If

                            ' Loading the default image replaces FlashImage, and its result
                            ' decides whether the remaining steps run for this model.
                            bNewFileReady = SoftAdjModule.LoadImageFile(strFilePath, False)
                            AppendLog("    " & DateTime.Now & "    打开默认文件: " & strFilePath)
                        End If


                        If (bNewFileReady) Then
                            ' Order matters here. The binaries fill IapBuffer/AppBuffer and those
                            ' ranges are copied over the default image. Defaults and ID bytes are
                            ' then stamped, and the checksum is computed over the final APP bytes;
                            ' only after that is the archive synchronised.
                            LoadBinFiles(strVerIdWithLen, strVerId)

                            AppendLog("    " & DateTime.Now & "    LCM读取BIN文件: " & strVerIdWithLen & "  IAP为: ")
                            CopyIapBuffer(True, IapBuffer, SoftAdjModule.FlashImage)    ' 先把程序放置到内存中
                            CopyAppBuffer(True, AppBuffer, SoftAdjModule.FlashImage)    ' 先把程序放置到内存中

                            LoadDefaultConfig(strSrcDir)   ' 添加默认参数
                            ' ComputeChecksum runs after LoadDefaultConfig so that bytes that call
                            ' wrote inside the summed APP range are included.
                            ' SyncSoftwareVersions(True) may then replace IAP or APP with a
                            ' strictly newer archived copy.
                            ComputeChecksum()
                            SyncSoftwareVersions(True)
                        End If


                        If (bNewFileReady) Then
                            ' The existing .la100 in the model folder is copied into its 旧版本
                            ' subfolder and deleted before the new file is written, so the folder
                            ' keeps one current image. If none exists, the model's remaining steps
                            ' are skipped.
                            strDefVoltCut100Path = GetFirstFileName(strSrcDir & "\", ".la100")
                            strSrcVoltCut100Path = strSrcDir & "\" & strDefVoltCut100Path
                            strDstVoltCut100Path = strSrcDir & "\旧版本\" & strDefVoltCut100Path
                            If (System.IO.File.Exists(strSrcVoltCut100Path) = False) Then
                                bNewFileReady = False
                            Else
                                FileIO.FileSystem.CopyFile(strSrcVoltCut100Path, strDstVoltCut100Path, True)
                                System.IO.File.Delete(strSrcVoltCut100Path)
                                ' The suffix is eleven characters: two two-character pieces of the
                                ' compile time at ConfigFieldE-4, an underscore, and three
                                ' two-digit fields from ConfigFieldE+3/+4. The fields are the high
                                ' nibble + 20, the low nibble, and the next byte with bit 5
                                ' cleared by &HDF. Example: &H12 and &H07 give 21, 02, 07.
                                Dim strVoltCut As String = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 4))

                                strModelNameSufix = Mid(strVoltCut, 2, 2) & Mid(strVoltCut, 5, 2) _
                                  & "_" & SoftAdjModule.PadLeftString(CStr((SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 3) \ 16) + 20), "0", 2) _
                                 & SoftAdjModule.PadLeftString(CStr(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 3) And &HF), "0", 2) _
                                 & SoftAdjModule.PadLeftString(CStr(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 4) And &HDF), "0", 2)

                                ' The old name loses its last 17 characters, the 11-character
                                ' suffix plus .la100, and gets the new suffix, so the rebuilt name
                                ' keeps the same length and prefix.
                                strDefVoltCut100Path = Mid(strDefVoltCut100Path, 1, Len(strDefVoltCut100Path) - 17) & strModelNameSufix & ".la100"
                                strFilePath = strSrcDir & "\" & strDefVoltCut100Path

                                ' Saves FlashImage, now the fully rebuilt image, as the new
                                ' current .la100 for this model.
                                SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strFilePath)
                                AppendLog("    " & DateTime.Now & "    保存*.la100新文件: " & strFilePath)


                                ' 2. 将写频软件中的默认文件更新为新的软件
                                Dim bExistTx As Boolean
                                Dim strSrcDirTx As String
                                Dim strFileNameTx As String
                                Dim strSrcFileTx As String
                                Dim arrstrSigTx(10) As String
                                Dim strIdInLa100 As String
                                Dim strFileHintInfoTx As String
                                Dim bytTid0 As Byte
                                Dim bytTid1 As Byte
                                Dim arrbytIdInLa100(15) As Byte
                                Dim k As Integer

                                For j = 0 To arrstrSigTx.Count - 1
                                    arrstrSigTx(j) = ""
                                Next

                                ' This string, read from FlashImage, pairs templates with the
                                ' model. A template is updated only when the same field in its own
                                ' image holds an equal string, compared case-insensitively under
                                ' Option Compare Text.
                                strIdInLa100 = RadioInfoScreen.ReadEncodedString(SoftAdjModule.FlashImage, ChannelParameters.DealerCodeAddress + 1 - 1024, 128)
                                ' Six template names fill slots 0-5; slots 6-10 stay empty and are
                                ' skipped by the <> "" test.
                                arrstrSigTx(0) = "Blank_100.la100"
                                arrstrSigTx(1) = "Blank_100_Eng.la100"
                                arrstrSigTx(2) = "V10_100.la100"
                                arrstrSigTx(3) = "Blank_100.de100"
                                arrstrSigTx(4) = "Blank_100_Eng.de100"
                                arrstrSigTx(5) = "V10_100.de100"

                                Dim strAllFilesTx() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release")
                                For Each strSrcDirTx In strAllFilesTx
                                    strFileNameTx = System.IO.Path.GetFileName(strSrcDirTx)
                                    ' Only release subfolders shaped like "LCMxxx_IAP_xx_APP_..."
                                    ' are searched: "JALNOVEX" at character 1, "_IAP_" at 7 and "_APP_"
                                    ' at 14.
                                    If (Mid(strFileNameTx, 1, 3) = "JALNOVEX" _
                                   And Mid(strFileNameTx, 7, 5) = "_IAP_" _
                                   And Mid(strFileNameTx, 14, 5) = "_APP_") Then
                                        For j = 0 To arrstrSigTx.Count - 1
                                            If (arrstrSigTx(j) <> "") Then
                                                strSrcFileTx = strSrcDirTx & "\" & arrstrSigTx(j)
                                                If (System.IO.File.Exists(strSrcFileTx)) Then
                                                    ' LoadFileIntoBuffer puts the template into
                                                    ' FlashVerifyImage. The template's bytes at &HFF10,
                                                    ' &HFF11 and &HFDB0..&HFDBF are saved before
                                                    ' anything is changed.
                                                    bExistTx = SoftAdjModule.LoadFileIntoBuffer(strSrcFileTx)
                                                    bytTid0 = SoftAdjModule.FlashVerifyImage(&HFF10)
                                                    bytTid1 = SoftAdjModule.FlashVerifyImage(&HFF11)
                                                    For k = 0 To arrbytIdInLa100.Count - 1  ' 暂存Id在la100文件中的信息
                                                        arrbytIdInLa100(k) = SoftAdjModule.FlashVerifyImage(&HFDB0 + k)
                                                    Next
                                                    If (bExistTx) Then
                                                        strFileHintInfoTx = RadioInfoScreen.ReadEncodedString(SoftAdjModule.FlashVerifyImage, ChannelParameters.DealerCodeAddress + 1 - 1024, 128)
                                                        If (strIdInLa100 = strFileHintInfoTx) Then
                                                            ' BackupIapBuffer overwrites the template's program
                                                            ' range with FlashImage. The saved bytes are then
                                                            ' written back, so the template keeps its own values
                                                            ' at those addresses while taking the new program.
                                                            BackupIapBuffer()
                                                            SoftAdjModule.FlashVerifyImage(&HFF10) = bytTid0
                                                            SoftAdjModule.FlashVerifyImage(&HFF11) = bytTid1
                                                            For k = 0 To arrbytIdInLa100.Count - 1  ' 恢复Id在la100文件中的信息
                                                                SoftAdjModule.FlashVerifyImage(&HFDB0 + k) = arrbytIdInLa100(k)
                                                            Next
                                                            SoftAdjModule.SaveDatFile(SoftAdjModule.FlashVerifyImage, strSrcFileTx)
                                                            AppendLog("            " & DateTime.Now & "    更新写频软件1中的文件: " & strSrcFileTx)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                Next


                                ' The list is cleared and refilled with the same six names so that
                                ' the same templates in the release Data folder are refreshed,
                                ' with the same per-file steps as above.
                                For j = 0 To arrstrSigTx.Count - 1
                                    arrstrSigTx(j) = ""
                                Next

                                arrstrSigTx(0) = "Blank_100.la100"
                                arrstrSigTx(1) = "Blank_100_Eng.la100"
                                arrstrSigTx(2) = "V10_100.la100"
                                arrstrSigTx(3) = "Blank_100.de100"
                                arrstrSigTx(4) = "Blank_100_Eng.de100"
                                arrstrSigTx(5) = "V10_100.de100"

                                strSrcDirTx = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\Data"
                                For j = 0 To arrstrSigTx.Count - 1
                                    If (arrstrSigTx(j) <> "") Then
                                        strSrcFileTx = strSrcDirTx & "\" & arrstrSigTx(j)
                                        If (System.IO.File.Exists(strSrcFileTx)) Then
                                            bExistTx = SoftAdjModule.LoadFileIntoBuffer(strSrcFileTx)
                                            bytTid0 = SoftAdjModule.FlashVerifyImage(&HFF10)
                                            bytTid1 = SoftAdjModule.FlashVerifyImage(&HFF11)
                                            For k = 0 To arrbytIdInLa100.Count - 1  ' 暂存Id在la100文件中的信息
                                                arrbytIdInLa100(k) = SoftAdjModule.FlashVerifyImage(&HFDB0 + k)
                                            Next
                                            If (bExistTx) Then
                                                strFileHintInfoTx = RadioInfoScreen.ReadEncodedString(SoftAdjModule.FlashVerifyImage, ChannelParameters.DealerCodeAddress + 1 - 1024, 128)
                                                If (strIdInLa100 = strFileHintInfoTx) Then
                                                    BackupIapBuffer()
                                                    SoftAdjModule.FlashVerifyImage(&HFF10) = bytTid0
                                                    SoftAdjModule.FlashVerifyImage(&HFF11) = bytTid1
                                                    For k = 0 To arrbytIdInLa100.Count - 1  ' 恢复Id在la100文件中的信息
                                                        SoftAdjModule.FlashVerifyImage(&HFDB0 + k) = arrbytIdInLa100(k)
                                                    Next
                                                    SoftAdjModule.SaveDatFile(SoftAdjModule.FlashVerifyImage, strSrcFileTx)
                                                    AppendLog("            " & DateTime.Now & "    更新写频软件1中的文件: " & strSrcFileTx)
                                                End If
                                            End If
                                        End If
                                    End If
                                Next


                            End If
                        End If


                        ' The just-saved .la100 is also copied into the default folder. Cutting 18
                        ' characters removes the 11-character suffix, .la100 and the one character
                        ' before the suffix.
                        If (bNewFileReady) Then
                            strDefVoltCut100Path = GetFirstFileName(strSrcDir & "\", ".la100")
                            strSrcVoltCut100Path = strSrcDir & "\" & strDefVoltCut100Path
                            strDstVoltCut100Path = strSrcDir & "\默认文件\默认文件_" & Mid(strDefVoltCut100Path, 1, Len(strDefVoltCut100Path) - 18) & ".la100"
                            FileIO.FileSystem.CopyFile(strSrcVoltCut100Path, strDstVoltCut100Path, True)
                            AppendLog("    " & DateTime.Now & "    保存*.la100到默认文件夹: " & strFilePath)
                        End If

                        If (bNewFileReady) Then
                            ' The .bin goes through the same move-and-rename as the .la100;
                            ' cutting 15 characters removes the 11-character suffix and .bin.
                            strDefVoltCut100Path = GetFirstFileName(strSrcDir & "\", ".bin")
                            strSrcVoltCut100Path = strSrcDir & "\" & strDefVoltCut100Path
                            strDstVoltCut100Path = strSrcDir & "\旧版本\" & strDefVoltCut100Path
                            If (System.IO.File.Exists(strSrcVoltCut100Path) = False) Then
                                bNewFileReady = False
                            Else
                                FileIO.FileSystem.CopyFile(strSrcVoltCut100Path, strDstVoltCut100Path, True)
                                System.IO.File.Delete(strSrcVoltCut100Path)
                                Dim strVoltCutBin As String = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 4))

                                strModelNameSufix = Mid(strVoltCutBin, 2, 2) & Mid(strVoltCutBin, 5, 2) _
                                  & "_" & SoftAdjModule.PadLeftString(CStr((SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 3) \ 16) + 20), "0", 2) _
                                 & SoftAdjModule.PadLeftString(CStr(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 3) And &HF), "0", 2) _
                                 & SoftAdjModule.PadLeftString(CStr(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 4) And &HDF), "0", 2)

                                strDefVoltCut100Path = Mid(strDefVoltCut100Path, 1, Len(strDefVoltCut100Path) - 15) & strModelNameSufix & ".bin"
                                strFilePath = strSrcDir & "\" & strDefVoltCut100Path

                                ' Only the first &H10000 bytes of FlashImage are written, so the
                                ' .bin is always exactly 65536 bytes long.
                                For j = 0 To SaveBuffer.Count - 1
                                    SaveBuffer(j) = SoftAdjModule.FlashImage(j)
                                Next
                                My.Computer.FileSystem.WriteAllBytes(strFilePath, SaveBuffer, False)
                                AppendLog("    " & DateTime.Now & "    保存*.bin新文件: " & strFilePath)

                            End If
                        End If
                    End If
                Next

                ' The ModifyTime entry is refreshed after the folder scan for this key even when
                ' no folder matched. The same binary is therefore not processed again until its
                ' file is modified after this moment.
                IniFile.Config_WritePath("ModifyTime", strKey, Hex(GetNowTimeStamp()), IniPath)
            End If
        Loop


        AppendLog("")
        AppendLog(DateTime.Now & "    处理完成!")
        AppendLog(SEP_SORT_0)

        ' 将缓冲区的参数复原
        For i = 0 To &HFFFFF
            ' Restoring all 1 MiB undoes every change made by the batch, leaving FlashImage as it
            ' was when the job started.
            SoftAdjModule.FlashImage(i) = arrbytBak(i)
        Next


        Return (True)
    End Function

    ''' <summary>
    ''' 删除旧版本目录
    ''' 20151217
    ''' 这个函数只能供自己内部使用. 不然的话, 很有可能会导致对自己有用的文件给清除掉.
    ''' </summary>
    ''' <param name="strOldVerPath"></param>
    ''' <returns></returns>
    Public Function DeleteOldVersionDirs(ByVal strOldVerPath As String) As Boolean
        ' Lists every subdirectory at any depth first, then sends each one named 旧版本 to the
        ' Recycle Bin and logs it with a three-digit running count. Any exception ends the loop
        ' and shows its message; the function still returns True.
        Dim i As Integer = 0

        Try
            Dim di As New System.IO.DirectoryInfo(strOldVerPath)
            Dim diar1 As System.IO.DirectoryInfo() = di.GetDirectories("*", System.IO.SearchOption.AllDirectories)
            Dim dra As System.IO.DirectoryInfo

            For Each dra In diar1
                ' The Exists test skips entries that vanished because an enclosing 旧版本 folder was
                ' deleted earlier in the same loop. The name compare ignores case under Option
                ' Compare Text.
                If (System.IO.Directory.Exists(dra.FullName) And System.IO.Path.GetFileName(dra.FullName) = ("旧版本")) Then
                    ' With OnlyErrorDialogs and DoNothing, no confirmation is shown and a
                    ' cancelled deletion doesn't raise an exception.
                    My.Computer.FileSystem.DeleteDirectory(dra.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                    AppendLog(DateTime.Now & "    " & SoftAdjModule.PadLeftString(CStr(i), "0", 3) & "   已删除: " & dra.FullName)

                    i = i + 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Return (True)
    End Function


    ''' <summary>
    ''' 从指定的文件夹中读到第一个指定后缀的文件名
    ''' </summary>
    ''' <param name="strDir">指定的文件夹</param>
    ''' <param name="strSuffix">后缀名</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFirstFileName(ByVal strDir As String _
                                    , ByVal strSuffix As String) As String
        ' Delegates the search to FirmwareUpdater.FindMatchingFiles, which leaves its results in
        ' MatchedFiles, and returns the first entry or an empty string when nothing matched.
        ' Callers prepend the folder themselves, so the entry is used as a bare file name. In
        ' folders that ClearFolderFiles keeps to a single file, the first match is the only one.
        Dim i As Integer
        Dim strFile As String
        Dim strAllFile() As String
        strFile = ""

        FirmwareUpdater.FindMatchingFiles(strDir, strSuffix)

        If (FirmwareUpdater.MatchedFiles.Count >= 1) Then
            ReDim strAllFile(FirmwareUpdater.MatchedFiles.Count - 1)

            For i = 0 To strAllFile.Count - 1
                strAllFile(i) = FirmwareUpdater.MatchedFiles(i)
            Next
            strFile = strAllFile(0)
        End If

        Return strFile
    End Function


    ''' <summary>
    ''' 比较内存中的程序与存档目录中的程序的版本, 同步较新的IAP和APP, 并重新保存存档文件
    ''' </summary>
    ''' <param name="bAllowUpdateNowSoft">是否允许用存档中较新的程序更新内存中的程序</param>
    ''' <returns>返回true, 内存中的APP被更新</returns>
    ''' <remarks></remarks>
    Public Function SyncSoftwareVersions(ByVal bAllowUpdateNowSoft As Boolean) As Boolean
        ' Keeps one archive .la100 per TID in a folder named Hex(E+1) & Hex(E+0) under
        ' JALNOVEX_SOFT_C_DIR. It compares the IAP and APP version triples in FlashImage with
        ' those in the archive file, and the strictly newer side wins. Memory is copied into the
        ' archive image, or the archive into memory when bAllowUpdateNowSoft is True. The archive
        ' is rewritten when memory was newer (mode 1) or when no archive file exists (mode 2).
        Dim bAppNewer As Boolean
        Dim bHaveNewApp As Boolean
        Dim i As Integer
        Dim arrbytIap(&HF) As Byte
        Dim arrbytApp(&HF) As Byte
        Dim strVoltCut As String
        Dim strVoltCut2 As String
        Dim arrbytIapFile(&HF) As Byte
        Dim arrbytAppFile(&HF) As Byte
        Dim strFilePath As String
        Dim strNewName As String
        Dim strTidHigh As String
        Dim strTidLow As String
        Dim strDir As String
        Dim iSaveMode As Integer = 0
        Dim strIapTime As String
        Dim strAppTime As String
        Dim strVoltCutFile As String
        Dim strVoltCut2File As String

        bHaveNewApp = False
        ' The TID bytes sit at ConfigFieldE+0 and +1; the folder name puts the byte at +1 first.
        strTidLow = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 0))
        strTidHigh = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1))
        strDir = JALNOVEX_SOFT_C_DIR & strTidHigh & strTidLow & "\"
        strVoltCut = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDx - 1))

        ' Each 16-byte info block starts 7 bytes before its anchor, so block index i maps to
        ' anchor - 7 + i. Indices 10, 11 and 3 are therefore anchor+3, anchor+4 and anchor-4: the
        ' year-month, day and compile-time bytes passed to IsNewerVersion.
        For i = 0 To arrbytIap.Count - 1
            arrbytIap(i) = SoftAdjModule.FlashImage(i + ChannelParameters.ConfigFieldDx - 7)
        Next
        strVoltCut2 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 2)) _
                      & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 1))
        For i = 0 To arrbytApp.Count - 1
            arrbytApp(i) = SoftAdjModule.FlashImage(i + ChannelParameters.ConfigFieldE - 7)
        Next

        If (System.IO.Directory.Exists(strDir) = False) Then
            My.Computer.FileSystem.CreateDirectory(strDir)
        End If

        FirmwareUpdater.FindMatchingFiles(strDir, ".la100")
        If (FirmwareUpdater.MatchedFiles.Count >= 1) Then
            If (FirmwareUpdater.MatchedFiles(0) <> "") Then
                strFilePath = strDir & FirmwareUpdater.MatchedFiles(0)
                If (My.Computer.FileSystem.FileExists(strFilePath)) Then
                    ' A file that fails to load is deleted and iSaveMode stays 0, so nothing is
                    ' written on this call. The next call finds no .la100 and saves the memory
                    ' image.
                    If (SoftAdjModule.LoadFileIntoBuffer(strFilePath) = False) Then
                        My.Computer.FileSystem.DeleteFile(strFilePath)
                    Else
                        strVoltCutFile = RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldDx - 1))
                        For i = 0 To arrbytIapFile.Count - 1
                            arrbytIapFile(i) = SoftAdjModule.FlashVerifyImage(i + ChannelParameters.ConfigFieldDx - 7)
                        Next
                        strVoltCut2File = RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 2)) _
                                          & RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 1))
                        For i = 0 To arrbytAppFile.Count - 1
                            arrbytAppFile(i) = SoftAdjModule.FlashVerifyImage(i + ChannelParameters.ConfigFieldE - 7)
                        Next

                        ' IsNewerVersion(memory, file) returning True means memory is strictly
                        ' newer, so memory's IAP is copied into the archive image held in
                        ' FlashVerifyImage.
                        Dim bIapNewer As Boolean = IsNewerVersion(arrbytIap(10), arrbytIap(11), arrbytIap(3), arrbytIapFile(10), arrbytIapFile(11), arrbytIapFile(3))
                        If (bIapNewer) Then
                            CopyIapBuffer(False, SoftAdjModule.FlashImage, SoftAdjModule.FlashVerifyImage)
                        ElseIf (bAllowUpdateNowSoft AndAlso IsNewerVersion(arrbytIapFile(10), arrbytIapFile(11), arrbytIapFile(3), arrbytIap(10), arrbytIap(11), arrbytIap(3))) Then
                            CopyIapBuffer(False, SoftAdjModule.FlashVerifyImage, SoftAdjModule.FlashImage)
                        End If

                        bAppNewer = False
                        bAppNewer = IsNewerVersion(arrbytApp(10), arrbytApp(11), arrbytApp(3), arrbytAppFile(10), arrbytAppFile(11), arrbytAppFile(3))
                        If (bAppNewer) Then
                            CopyAppBuffer(False, SoftAdjModule.FlashImage, SoftAdjModule.FlashVerifyImage)
                        ElseIf (bAllowUpdateNowSoft AndAlso IsNewerVersion(arrbytAppFile(10), arrbytAppFile(11), arrbytAppFile(3), arrbytApp(10), arrbytApp(11), arrbytApp(3))) Then
                            CopyAppBuffer(False, SoftAdjModule.FlashVerifyImage, SoftAdjModule.FlashImage)
                            ' Only this branch makes the function return True: the APP in memory
                            ' was replaced from the archive. An IAP taken from the archive isn't
                            ' reported.
                            bHaveNewApp = True
                        End If

                        ' Mode 1 is set only when memory supplied something newer. If the archive
                        ' merely supplied newer parts to memory, the archive file is already
                        ' current and isn't rewritten.
                        If (bIapNewer Or bAppNewer) Then
                            iSaveMode = 1
                        End If
                    End If
                Else
                    iSaveMode = 2
                End If
            Else
                iSaveMode = 2
            End If
        Else
            iSaveMode = 2
        End If

        If (iSaveMode > 0) Then
            ' For naming, the blocks are re-read from other bases: IAP from ConfigFieldDx-1 and
            ' APP from ConfigFieldE-3. So arrbytIap(4)/(5) are Dx+3/Dx+4 and arrbytApp(6)/(7) are
            ' E+3/E+4, the same date bytes compared above.
            For i = 0 To arrbytIap.Count - 1
                If (iSaveMode = 1) Then
                    arrbytIap(i) = SoftAdjModule.FlashVerifyImage(i + ChannelParameters.ConfigFieldDx - 1)
                Else
                    arrbytIap(i) = SoftAdjModule.FlashImage(i + ChannelParameters.ConfigFieldDx - 1)
                End If
            Next
            For i = 0 To arrbytApp.Count - 1
                If (iSaveMode = 1) Then
                    arrbytApp(i) = SoftAdjModule.FlashVerifyImage(i + ChannelParameters.ConfigFieldE - 3)
                Else
                    arrbytApp(i) = SoftAdjModule.FlashImage(i + ChannelParameters.ConfigFieldE - 3)
                End If
            Next
            If (iSaveMode = 1) Then
                strIapTime = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldDx - 4))
                strAppTime = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 4))
            Else
                strIapTime = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDx - 4))
                strAppTime = SoftAdjModule.FormatCompileTime(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 4))
            End If

            ' The name starts with the hex byte at Dx-1 and the two bytes at E-2 and E-1, always
            ' taken from FlashImage even in mode 1. For IAP and then APP, it adds three two-digit
            ' date fields (high nibble + 20, low nibble, day byte And &HDF) and four compile-time
            ' characters. For example, date bytes &H12 and &H07 give 210207.
            strNewName = strVoltCut & "_" & strVoltCut2
            strNewName = strNewName & "_IAP_" & (arrbytIap(4) \ 16 + 20).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytIap(4) And &HF).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytIap(5) And &HDF).ToString().PadLeft(2, "0"c)
            strNewName = strNewName & "_" & Mid(strIapTime, 2, 2) & Mid(strIapTime, 5, 2)
            strNewName = strNewName & "_APP_" & (arrbytApp(6) \ 16 + 20).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytApp(6) And &HF).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytApp(7) And &HDF).ToString().PadLeft(2, "0"c)
            strNewName = strNewName & "_" & Mid(strAppTime, 2, 2) & Mid(strAppTime, 5, 2)
            strNewName &= ".la100"

            ' The folder is emptied before saving so it always holds exactly one image, which is
            ' what lets the next call rely on the first match.
            ClearFolderFiles(strDir)
            If (iSaveMode = 1) Then
                SoftAdjModule.SaveDatFile(SoftAdjModule.FlashVerifyImage, strDir & strNewName)
            Else
                SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strDir & strNewName)
            End If
        End If

        Return (bHaveNewApp)

    End Function

    ''' <summary>
    ''' 检查内存中的APP的型号是否匹配, 并且版本比型号信息块中的新
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsVersionMatched() As Boolean
        ' Reads the APP info block from FlashImage and first requires its bytes 7 and 8, which are
        ' ConfigFieldE+0 and +1, to equal those in ModelOneInfoBlock. It then returns True only if
        ' the APP in memory is strictly newer than the block; an identical version gives False.
        Dim i As Integer
        Dim arrbytApp(&HF) As Byte

        For i = 0 To arrbytApp.Count - 1
            arrbytApp(i) = SoftAdjModule.FlashImage(i + ChannelParameters.ConfigFieldE - 7)
        Next

        If (arrbytApp(7) <> SoftAdjModule.ModelOneInfoBlock(7) Or arrbytApp(8) <> SoftAdjModule.ModelOneInfoBlock(8)) Then
            Return (False)
        ElseIf (IsNewerVersion(arrbytApp(10), arrbytApp(11), arrbytApp(3) _
                               , SoftAdjModule.ModelOneInfoBlock(10), SoftAdjModule.ModelOneInfoBlock(11), SoftAdjModule.ModelOneInfoBlock(3))) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' 拷贝IAP区域的程序
    ''' </summary>
    ''' <param name="bForceUpdate"></param>
    ''' <param name="arrbytSrcIap"></param>
    ''' <param name="arrbytDstIap"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyIapBuffer(ByVal bForceUpdate As Boolean _
                                            , ByRef arrbytSrcIap() As Byte _
                                            , ByRef arrbytDstIap() As Byte) As Boolean

        ' Copies indices 0 through ConfigFieldDw inclusive from source to destination at the same
        ' offsets, so both arrays need at least ConfigFieldDw + 1 elements. Direction depends only
        ' on argument order: UpdateAllModels copies from a staging buffer into FlashImage, and
        ' SyncSoftwareVersions copies between the two images either way.
        Dim i As Integer

        For i = 0 To ChannelParameters.ConfigFieldDw
            arrbytDstIap(i) = arrbytSrcIap(i)
        Next
        Return (True)
    End Function

    ''' <summary>
    ''' 拷贝APP区域的程序
    ''' </summary>
    ''' <param name="bForceUpdate"></param>
    ''' <param name="arrbytSrcApp"></param>
    ''' <param name="arrbytDstApp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyAppBuffer(ByVal bForceUpdate As Boolean _
                                            , ByRef arrbytSrcApp() As Byte _
                                             , ByRef arrbytDstApp() As Byte) As Boolean
        ' Copies ConfigFieldC through DealerCodeAddress inclusive at identical offsets. This is
        ' the APP range that LoadBinFiles starts filling at ConfigFieldC.
        Dim i As Integer
        For i = ChannelParameters.ConfigFieldC To ChannelParameters.DealerCodeAddress
            arrbytDstApp(i) = arrbytSrcApp(i)
        Next

        Return (True)
    End Function

    ''' <summary>
    ''' 计算APP区域的校验值, 并写入校验值的位置
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ComputeChecksum() As Boolean
        ' Starts at &H5AA5, adds every byte from ConfigFieldC up to but not including
        ' ConfigFieldI, and stores the low 16 bits low byte first: low at ConfigFieldI, high at
        ' ConfigFieldJ. Example: bytes summing to &H100 give &H5BA5, so ConfigFieldI = &HA5 and
        ' ConfigFieldJ = &H5B. It has to run after the last change to that range, or the stored
        ' value won't match the image.
        Dim i As Integer
        Dim iChecksum As Integer
        iChecksum = &H5AA5
        For i = ChannelParameters.ConfigFieldC To ChannelParameters.ConfigFieldI - 1
            iChecksum = iChecksum + SoftAdjModule.FlashImage(i)
        Next

        ' Mod &H100 and (Mod &H10000) \ &H100 both yield 0-255, so the assignment to a Byte
        ' element can't overflow.
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldI) = iChecksum Mod &H100
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldJ) = (iChecksum Mod &H10000) \ &H100
        Return (True)
    End Function


    ''' <summary>
    ''' 比较两个软件的版本
    ''' </summary>
    ''' <param name="bytYearMonth0">之前的年月</param>
    ''' <param name="bytDay0">之前的日</param>
    ''' <param name="bytCompileTime0">之前的编译时间</param>
    ''' <param name="bytYearMonth1">之后的年月</param>
    ''' <param name="bytDay1">之后的日</param>
    ''' <param name="bytCompileTime1">之后的编译时间</param>
    ''' <returns>返回true, 需要更新软件. </returns>
    Public Function IsNewerVersion(ByVal bytYearMonth0 As Byte _
                                        , ByVal bytDay0 As Byte _
                                        , ByVal bytCompileTime0 As Byte _
                                        , ByVal bytYearMonth1 As Byte _
                                        , ByVal bytDay1 As Byte _
                                        , ByVal bytCompileTime1 As Byte) As Boolean
        ' Compares two (year-month, day, compile-time) triples in that order of priority and
        ' returns True only if the first is strictly greater. A later field is consulted only when
        ' all earlier ones are equal. Example: (&H12, &H07, 5) against (&H12, &H07, 4) gives True;
        ' swapping them, or passing identical triples, gives False.
        Dim bNeedUpdate As Boolean
        bNeedUpdate = False
        If (bytYearMonth0 > bytYearMonth1) Then
            bNeedUpdate = True
        ElseIf (bytYearMonth0 = bytYearMonth1) Then
            If (bytDay0 > bytDay1) Then
                bNeedUpdate = True
            ElseIf (bytDay0 = bytDay1) Then
                If (bytCompileTime0 > bytCompileTime1) Then
                    bNeedUpdate = True
                End If
            End If
        End If
        Return (bNeedUpdate)
    End Function

    ''' <summary>
    ''' 读取机型目录中的默认配置, 写入内存中
    ''' </summary>
    ''' <param name="strDir">机型目录</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadDefaultConfig(ByVal strDir As String) As Boolean
        ' Reads 21 rows of 16 bytes (FD00-FDEF and FE80-FEDF) from the model's default C file into
        ' FlashImage, then stamps the flag, version and ID values UpdateAllModels parsed from the
        ' folder name. A missing file skips all of that but still writes the model name and
        ' refreshes the key settings. A row that fails to parse only shows a message; the other
        ' rows still load.
        On Error GoTo lblError
        Dim strJalnovexDefFilePath As String   ' LCM默认系数的路径
        Dim strModelName As String

        ' The file is C source, but LoadDefaultSection reads it through an INI-style reader:
        ' section DefSet, one key per 16-byte row.
        strJalnovexDefFilePath = strDir & "\默认文件\Config_LYCG003.c"
        If (System.IO.File.Exists(strJalnovexDefFilePath) = True) Then

            LoadDefaultSection(strJalnovexDefFilePath, "FD00_FD0F_Def", &HFD00)
            LoadDefaultSection(strJalnovexDefFilePath, "FD10_FD1F_Def", &HFD10)
            LoadDefaultSection(strJalnovexDefFilePath, "FD20_FD2F_Def", &HFD20)
            LoadDefaultSection(strJalnovexDefFilePath, "FD30_FD3F_Def", &HFD30)
            LoadDefaultSection(strJalnovexDefFilePath, "FD40_FD4F_Def", &HFD40)
            LoadDefaultSection(strJalnovexDefFilePath, "FD50_FD5F_Def", &HFD50)
            LoadDefaultSection(strJalnovexDefFilePath, "FD60_FD6F_Def", &HFD60)
            LoadDefaultSection(strJalnovexDefFilePath, "FD70_FD7F_Def", &HFD70)
            LoadDefaultSection(strJalnovexDefFilePath, "FD80_FD8F_Def", &HFD80)
            LoadDefaultSection(strJalnovexDefFilePath, "FD90_FD9F_Def", &HFD90)
            LoadDefaultSection(strJalnovexDefFilePath, "FDA0_FDAF_Def", &HFDA0)
            LoadDefaultSection(strJalnovexDefFilePath, "FDB0_FDBF_Def", &HFDB0)
            LoadDefaultSection(strJalnovexDefFilePath, "FDC0_FDCF_Def", &HFDC0)
            LoadDefaultSection(strJalnovexDefFilePath, "FDD0_FDDF_Def", &HFDD0)
            LoadDefaultSection(strJalnovexDefFilePath, "FDE0_FDEF_Def", &HFDE0)

            LoadDefaultSection(strJalnovexDefFilePath, "FE80_FE8F_Def", &HFE80)
            LoadDefaultSection(strJalnovexDefFilePath, "FE90_FE9F_Def", &HFE90)
            LoadDefaultSection(strJalnovexDefFilePath, "FEA0_FEAF_Def", &HFEA0)
            LoadDefaultSection(strJalnovexDefFilePath, "FEB0_FEBF_Def", &HFEB0)
            LoadDefaultSection(strJalnovexDefFilePath, "FEC0_FECF_Def", &HFEC0)
            LoadDefaultSection(strJalnovexDefFilePath, "FED0_FEDF_Def", &HFED0)

            ' FlagBytes are written to &HFD8D/&HFD8E after the FD80 row is loaded, so they
            ' override whatever that row held. They are then mirrored into the APP info block at
            ' ConfigFieldE-7/-6.
            SoftAdjModule.FlashImage(&HFD8D) = FlagBytes(0)    ' 新的TID格式
            SoftAdjModule.FlashImage(&HFD8E) = FlagBytes(1)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7) = SoftAdjModule.FlashImage(&HFD8D)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6) = SoftAdjModule.FlashImage(&HFD8E)
            ' The APP info block receives the base version at E-3, the secondary bytes at E-2/E-1
            ' in folder-name order, VersionByte at E-5 and the ID bytes at E+0/+1. The same ID
            ' pair also goes to ConfigFieldDx+0/+1 in the IAP block.
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 3) = ModelByte   ' 软件的基础版本号
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 2) = SecondaryBytes(1)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 1) = SecondaryBytes(0)

            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 5) = VersionByte
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 0) = IdBytes(0)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1) = IdBytes(1)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDx + 0) = IdBytes(0)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDx + 1) = IdBytes(1)

        End If


        ' 将型号名设置到内存中
        strModelName = System.IO.Path.GetFileName(strDir)
        ' The model folder's own name, the last part of strDir, is written starting at &HFC00,
        ' within the 128-byte range from JALNOVEX_MODEL_NAME_ADDR_FIR to
        ' JALNOVEX_MODEL_NAME_ADDR_LAST.
        Dim iStartAddr As Integer = JALNOVEX_MODEL_NAME_ADDR_FIR
        RadioInfoScreen.WriteEncodedString(strModelName, iStartAddr, 128, 1024)

        ' With bShow False this updates the backlight-mode position and the key flag bit in
        ' FlashImage without touching the visibility of the key rows.
        ApplyAdjustKeyConfig(False)

        Return (True)

lblError:
        MsgBox(StringTable.Texts(109) & " 230906_2022_01", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return (False)
    End Function

    ''' <summary>
    ''' 根据按键配置设置调整界面中按键功能的显示
    ''' </summary>
    ''' <param name="bShow">是否显示</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ApplyAdjustKeyConfig(ByVal bShow As Boolean) As Boolean
        ' Acts only when ModelCode is LYCG003, compared case-insensitively. The low three bits of
        ' &HFD8A give a mode from 0 to 7. Modes 2-6 set bit 4 (&H10) and select that count in the
        ' key-count list; other modes clear bit 4 and select 0. Example: &H0B gives mode 3 and the
        ' byte becomes &H1B. With bShow True it also shows the key rows that count calls for and
        ' loads each shown combo from the key-code table.
        On Error GoTo lblError
        Dim bytBackLightMode As Integer
        Dim bytTmp As Byte

        If (ChannelParameters.ModelCode = "LYCG003") Then
            bytTmp = SoftAdjModule.FlashImage(&HFD8A) And &H7
            bytBackLightMode = bytTmp
            If (bShow = False) Then
                KeyConfigurator.Adjust4816_BackLightMode_Pos(bytBackLightMode)
            End If

            ' In modes 2-6, the count is selected and the enable box checked only if the list has
            ' more items than the mode, since SelectedIndex must be in range. Otherwise the box is
            ' unchecked while bit 4 stays set.
            If (2 <= bytBackLightMode And bytBackLightMode <= 6) Then
                SoftAdjModule.FlashImage(&HFD8A) = SoftAdjModule.FlashImage(&HFD8A) Or &H10
                If (frmAdj4816.chkAdj4819_AdKeyCnt.Items.Count > bytBackLightMode) Then
                    frmAdj4816.chkAdj4819_AdKeyCnt.SelectedIndex = bytBackLightMode
                    frmAdj4816.chkAdj4819_AdKeyEnable.Checked = True
                Else
                    frmAdj4816.chkAdj4819_AdKeyEnable.Checked = False
                End If
            Else
                SoftAdjModule.FlashImage(&HFD8A) = SoftAdjModule.FlashImage(&HFD8A) And &HEF
                If (frmAdj4816.chkAdj4819_AdKeyCnt.Items.Count > 0) Then
                    frmAdj4816.chkAdj4819_AdKeyCnt.SelectedIndex = 0
                End If
                frmAdj4816.chkAdj4819_AdKeyEnable.Checked = False
            End If
            If (bShow = True) Then
                ' 1. 先全部隐藏掉
                frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = False
                frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = False

                frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk5Short.Visible = False
                frmAdj4816.lblAdj4819_AdKeySk5Long.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = False

                frmAdj4816.lblAdj4819_AdKeySk6Short.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk6Short.Visible = False
                frmAdj4816.lblAdj4819_AdKeySk6Long.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk6Long.Visible = False

                frmAdj4816.lblAdj4819_AdKeySk7Short.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk7Short.Visible = False
                frmAdj4816.lblAdj4819_AdKeySk7Long.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk7Long.Visible = False

                frmAdj4816.lblAdj4819_AdKeySk8Short.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk8Short.Visible = False
                frmAdj4816.lblAdj4819_AdKeySk8Long.Visible = False
                frmAdj4816.cboAdj4819_AdKeySk8Long.Visible = False

                Select Case (frmAdj4816.chkAdj4819_AdKeyCnt.SelectedIndex)      ' 按键的数量
                    Case 1
                        frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True

                    Case 2
                        frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk5Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = True
                    Case 3
                        frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk5Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk6Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Long.Visible = True
                    Case 4
                        frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk5Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk6Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk7Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk7Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk7Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk7Long.Visible = True
                    Case 5
                        frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk4Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk5Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk6Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk6Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk7Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk7Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk7Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk7Long.Visible = True

                        frmAdj4816.lblAdj4819_AdKeySk8Short.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk8Short.Visible = True
                        frmAdj4816.lblAdj4819_AdKeySk8Long.Visible = True
                        frmAdj4816.cboAdj4819_AdKeySk8Long.Visible = True
                    Case 0

                End Select

                ' Bit 3 (&H08) of &HFD8A controls the power-on short and long rows, independent of
                ' the key count.
                If ((SoftAdjModule.FlashImage(&HFD8A) And &H8) <> 0) Then
                    frmAdj4816.lblAdj4819_AdKeyPwrOnShort.Visible = True
                    frmAdj4816.cboAdj4819_AdKeyPwrOnShort.Visible = True                  ' 开机短按功能
                    frmAdj4816.lblAdj4819_AdKeyPwrOnLong.Visible = True
                    frmAdj4816.cboAdj4819_AdKeyPwrOnLong.Visible = True                   ' 开机长按功能
                Else
                    frmAdj4816.lblAdj4819_AdKeyPwrOnShort.Visible = False
                    frmAdj4816.cboAdj4819_AdKeyPwrOnShort.Visible = False                  ' 开机短按功能
                    frmAdj4816.lblAdj4819_AdKeyPwrOnLong.Visible = False
                    frmAdj4816.cboAdj4819_AdKeyPwrOnLong.Visible = False                   ' 开机长按功能
                End If


                ' Each visible combo is loaded from a consecutive byte at ConfigFieldN + 128:
                ' offsets 0-9 are the short/long pairs for Sk4-Sk8, and 10-11 the power-on pair.
                ' Every lookup uses the short-press table (False).
                If (frmAdj4816.lblAdj4819_AdKeySk4Short.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk4Short.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 0)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeySk4Long.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk4Long.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 1)))
                End If
                If (frmAdj4816.lblAdj4819_AdKeySk5Short.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk5Short.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 2)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeySk5Long.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk5Long.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 3)))
                End If
                If (frmAdj4816.lblAdj4819_AdKeySk6Short.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk6Short.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 4)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeySk6Long.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk6Long.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 5)))
                End If
                If (frmAdj4816.lblAdj4819_AdKeySk7Short.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk7Short.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 6)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeySk7Long.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk7Long.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 7)))
                End If
                If (frmAdj4816.lblAdj4819_AdKeySk8Short.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk8Short.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 8)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeySk8Long.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeySk8Long.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 9)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeyPwrOnShort.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeyPwrOnShort.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 10)))
                End If
                If (frmAdj4816.cboAdj4819_AdKeyPwrOnLong.Visible = True) Then
                    frmAdj4816.cboAdj4819_AdKeyPwrOnLong.SelectedIndex = ToComboIndex(FindKeyCodeIndex(False, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + 11)))
                End If


            End If
        End If
        Return (True)
lblError:
        ' A runtime error, such as assigning a SelectedIndex outside a list, jumps here, shows a
        ' message and returns False.
        MsgBox(StringTable.Texts(109) & " 230907_0936_01", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return (False)
    End Function


    ''' <summary>
    ''' 查找按键功能码在功能列表中的序号
    ''' </summary>
    ''' <param name="bShortLong">False: 短按列表; True: 长按列表</param>
    ''' <param name="bytPfAdDat">按键功能码</param>
    ''' <returns>找到返回序号, 否则返回255</returns>
    ''' <remarks></remarks>
    Public Function FindKeyCodeIndex(ByVal bShortLong As Boolean, ByVal bytPfAdDat As Byte) As Integer
        ' Linear search that returns the first index whose key code equals the byte, in KeyCodes
        ' when bShortLong is False and in KeyCodes2 otherwise; 255 means not found. Duplicate
        ' codes resolve to the earliest index.
        Dim i As Integer
        If (bShortLong = False) Then
            For i = 0 To KeyBoardLayout.KeyCodes.Count - 1
                If (bytPfAdDat = KeyBoardLayout.KeyCodes(i)) Then
                    Return (i)
                End If
            Next
        Else
            For i = 0 To KeyBoardLayout.KeyCodes2.Count - 1
                If (bytPfAdDat = KeyBoardLayout.KeyCodes2(i)) Then
                    Return (i)
                End If
            Next
        End If
        Return (255)
    End Function

    ''' <summary>
    ''' 将未找到的序号(255)转换为不选择(-1)
    ''' </summary>
    Private Function ToComboIndex(ByVal iIndex As Integer) As Integer
        ' A ComboBox accepts -1 as no selection, whereas assigning 255 to SelectedIndex raises an
        ' out-of-range error unless the list has more than 255 items.
        If (iIndex = 255) Then
            Return (-1)
        End If
        Return (iIndex)
    End Function


    ''' <summary>
    ''' 从默认配置文件中读取一行16个字节的数据, 写到内存的指定地址
    ''' </summary>
    ''' <param name="strFilePath">文件路径</param>
    ''' <param name="strItem">配置项的名称</param>
    ''' <param name="iFirAddr">地址的开始</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadDefaultSection(ByVal strFilePath As String _
                                            , ByVal strItem As String _
                                            , ByVal iFirAddr As Integer) As Boolean
        Dim i As Integer
        Dim strLineInfo As String
        Dim bReadOk As Boolean


        ' Accepts the DefSet key only if it is exactly 47 characters: sixteen two-digit hex values
        ' separated by single spaces (16*3-1). A missing key returns the default Error, 5
        ' characters long, which fails the length test. On failure nothing is written and a
        ' message names the key and address.
        bReadOk = False
        strLineInfo = IniReader.ConfigC_ReadPath("DefSet", strItem, "Error", strFilePath)

        If (Len(strLineInfo) = (16 * 3 - 1)) Then  ' "XX XX XX XX XX XX XX XX XX XX XX XX XX XX XX XX"
            For i = 0 To 16 - 1
                ' Byte i comes from characters 1+3i and 2+3i; for example, i = 15 reads characters
                ' 46-47. Val turns a pair that isn't hex into 0 rather than an error, so only the
                ' length is really validated.
                SoftAdjModule.FlashImage(iFirAddr + i) = CByte(Val("&H" & Mid(strLineInfo, 1 + i * 3, 2)))
            Next
            bReadOk = True
        End If

        If (bReadOk = False) Then
            MsgBox(strItem & "    " & Hex(iFirAddr) & "   230912_0744_01", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If


        Return (bReadOk)
    End Function


    ''' <summary>
    ''' 删除文件夹下所有的文件
    ''' </summary>
    ''' <param name="strFolderPath">文件夹的存储位置</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ClearFolderFiles(ByVal strFolderPath As String) As Boolean

        ' Deletes every file directly in the folder; subfolders and their contents stay. The first
        ' failure, such as a locked file or a missing folder, stops the loop, shows a message and
        ' returns False, possibly after some files are already gone.
        On Error GoTo lblError
        Dim strFiles() As String
        Dim para As String


        strFiles = IO.Directory.GetFiles(strFolderPath)
        For Each para In strFiles
            System.IO.File.Delete(para)
        Next para
        Return (True)
lblError:
        MsgBox(" 230917_0931_01", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return (False)
    End Function

    ''' <summary>
    ''' 取出最新的调试参数
    ''' </summary>
    ''' <param name="bShowStatus">是否显示状态信息显示出来</param>
    ''' <param name="strUid">      查询的UID</param>
    ''' <param name="bOpenFile">   打开文件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DownloadLatestParams(ByVal bShowStatus As Boolean _
                                   , ByVal strUid As String _
                                   , ByVal bOpenFile As Boolean) As Boolean
        ' Hands a UID to an external updater through an INI file and polls for its Result. On OK,
        ' it takes the first .la100 from the UID's archive folder and replaces the local Item
        ' folder for that UID with a copy. It then carries the current FlashImage bytes at &HFF10,
        ' &HFF11 and &HFDB0..&HFDBF into that copy and optionally opens it. The download button is
        ' disabled for the duration.
        Dim proPullCodePlug As New System.Diagnostics.Process  ' 更新代码插件进程
        frmRadioInfo.btnDownloadNewVer.Enabled = False
        Dim strResult As String
        Dim bNeedDownload As Boolean
        Dim iCnt As Integer
        Dim strDownloadIniPath As String      ' 下载的信息
        Dim strDefVoltCut100Path As String
        Dim strSrcVoltCut100Path As String
        Dim strDstVoltCut100Path As String
        Dim strRadioDir As String

        Dim bytTid_LocalRamOld As Byte
        Dim bytVerId_LocalRamOld As Byte

        strDownloadIniPath = "C:\RadioSoft\UpdateFile\TordavikFileUd.ini"
        ' The request, including an emptied Result, is written before the updater starts, so a
        ' leftover OK or Fail from an earlier run can't be read as this run's answer.
        IniFile.Config_WritePath("DownloadConfig", "UpdateUid", "True", strDownloadIniPath)
        IniFile.Config_WritePath("DownloadConfig", "UID", strUid, strDownloadIniPath)
        IniFile.Config_WritePath("DownloadConfig", "Result", "", strDownloadIniPath)

        ' Any running updater instance is ended first, so the newly started one reads the fresh
        ' request.
        RadioMain.KillProcessesByName("Soft_Update_V10_LCQ_111_222")

        proPullCodePlug.StartInfo.FileName = (System.Windows.Forms.Application.StartupPath) _
                                                       & "\" & "Soft_Update_V10_LCQ_111_222.exe"
        proPullCodePlug.Start()
        Call RadioMain.DelayMilliseconds(300, 1)
        If (bShowStatus = True) Then
            ' 显示下载的过程
            frmRadioInfo.lblRadioInfo_23.Text = "正在处理,请稍候...  "
        End If

        bNeedDownload = True
        ' Eleven polls (0 to 10), about a second apart, after the initial 300 ms wait. The Result
        ' test ignores case under Option Compare Text, so ok or FAIL also count.
        For iCnt = 0 To 10
            Call RadioMain.DelayMilliseconds(1000, 1)
            strResult = IniFile.Config_ReadPath("DownloadConfig", "Result", "", strDownloadIniPath)
            If (strResult = "OK") Then
                bNeedDownload = False
                If (bShowStatus = True) Then
                    frmRadioInfo.lblRadioInfo_23.Text = "已取出最新调试参数!"
                End If
                Exit For
            ElseIf (strResult = "Fail") Then
                bNeedDownload = True
                If (bShowStatus = True) Then
                    frmRadioInfo.lblRadioInfo_23.Text = "没有取出最新调试参数!"
                End If
                Exit For
            End If
            If (bShowStatus = True) Then
                ' Each poll without an answer prepends a space to the status text, shifting it
                ' right as a progress cue.
                frmRadioInfo.lblRadioInfo_23.Text = " " & frmRadioInfo.lblRadioInfo_23.Text
            End If
        Next
        If (bNeedDownload = True) Then
            If (bShowStatus = True) Then
                frmRadioInfo.lblRadioInfo_23.Text = "未取出最新调试参数!"
            End If
            Call RadioMain.DelayMilliseconds(1000, 1)
        End If

        If (bNeedDownload = False) Then ' 有最新的调试参数的话
            Dim arrbytAppLocalRamOld(15) As Byte

            strSrcVoltCut100Path = JALNOVEX_SOFT_C_DIR & strUid & "\"
            ' These branches only change the status label; the function still returns True because
            ' the updater reported OK.
            If (System.IO.Directory.Exists(strSrcVoltCut100Path) = False) Then
                If (bShowStatus = True) Then
                    frmRadioInfo.lblRadioInfo_23.Text = "未取出最新调试参数!"
                End If
            Else
                strDefVoltCut100Path = GetFirstFileName(strSrcVoltCut100Path, ".la100")
                If (strDefVoltCut100Path = "") Then
                    If (bShowStatus = True) Then
                        frmRadioInfo.lblRadioInfo_23.Text = "未取出最新调试参数!"
                    End If
                Else
                    strSrcVoltCut100Path = strSrcVoltCut100Path & strDefVoltCut100Path
                    strRadioDir = System.Windows.Forms.Application.StartupPath & "\Item\" & strUid & "\"

                    If (System.IO.Directory.Exists(strRadioDir) = True) Then
                        ' The local folder is deleted recursively before the copy, so it ends up
                        ' holding only the downloaded file.
                        IO.Directory.Delete(strRadioDir, True)
                    End If

                    strDstVoltCut100Path = strRadioDir & strDefVoltCut100Path
                    FileIO.FileSystem.CopyFile(strSrcVoltCut100Path, strDstVoltCut100Path, True)

                    ' These bytes come from FlashImage, the image in memory, and are written into
                    ' the downloaded file, so it keeps the local values at &HFF10, &HFF11 and
                    ' &HFDB0..&HFDBF.
                    bytTid_LocalRamOld = SoftAdjModule.FlashImage(&HFF10)
                    bytVerId_LocalRamOld = SoftAdjModule.FlashImage(&HFF11)
                    For iCnt = 0 To arrbytAppLocalRamOld.Count - 1
                        arrbytAppLocalRamOld(iCnt) = SoftAdjModule.FlashImage(&HFDB0 + iCnt)
                    Next

                    If (SoftAdjModule.LoadFileIntoBuffer(strDstVoltCut100Path)) Then   ' 打开文件
                        SoftAdjModule.FlashVerifyImage(&HFF10) = bytTid_LocalRamOld
                        SoftAdjModule.FlashVerifyImage(&HFF11) = bytVerId_LocalRamOld
                        For iCnt = 0 To arrbytAppLocalRamOld.Count - 1
                            SoftAdjModule.FlashVerifyImage(&HFDB0 + iCnt) = arrbytAppLocalRamOld(iCnt)
                        Next
                        SoftAdjModule.SaveDatFile(SoftAdjModule.FlashVerifyImage, strDstVoltCut100Path)
                    End If
                    ' bOpenFile opens the copy even if the load-and-patch step above failed, in
                    ' which case the file opened is the unpatched download.
                    If (bOpenFile = True) Then
                        SoftAdjModule.OpenImageFile(strDstVoltCut100Path)
                    End If
                End If
            End If
        End If

        frmRadioInfo.btnDownloadNewVer.Enabled = True
        If (bNeedDownload = False) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' 通过更新插件取出P48的最新参数
    ''' </summary>
    ''' <param name="strUid">查询的UID</param>
    ''' <param name="iQueryTime">查询的间隔时间(毫秒)</param>
    ''' <returns>True: 取出成功; False: 没有取出</returns>
    Public Function DownloadP48Params(ByVal strUid As String _
                                     , ByVal iQueryTime As Integer) As Boolean
        ' Uses the same INI handshake as DownloadLatestParams with its own INI and updater, but
        ' only reports whether Result became OK; nothing is copied or loaded here.
        Dim proPullCodePlug As New System.Diagnostics.Process  ' 更新代码插件进程
        Dim bNeedDownload As Boolean
        Dim strDownloadIniPath As String
        Dim iCnt As Integer
        Dim strResult As String

        strDownloadIniPath = "C:\RadioSoft\UpdateFile\240909_P48.ini"
        IniFile.Config_WritePath("DownloadConfig", "UpdateUid", "True", strDownloadIniPath)
        IniFile.Config_WritePath("DownloadConfig", "UID", strUid, strDownloadIniPath)

        IniFile.Config_WritePath("DownloadConfig", "Result", "", strDownloadIniPath)

        RadioMain.KillProcessesByName("Soft_Update_V10_LCQ_240909_48")

        proPullCodePlug.StartInfo.FileName = (System.Windows.Forms.Application.StartupPath) _
                                                       & "\" & "Soft_Update_V10_LCQ_240909_48.exe"
        proPullCodePlug.Start()  ' 启动更新代码方面的插件

        ' 10秒之内没有得到结果, 则返回失败
        Call RadioMain.DelayMilliseconds(100, 1)
        bNeedDownload = True
        ' Polls (10000 \ iQueryTime) + 1 times; for example, iQueryTime 500 gives 21 polls, about
        ' 10.5 s in all. iQueryTime must be positive, because 0 makes the integer division throw.
        For iCnt = 0 To ((1000 * 10) \ iQueryTime)
            Call RadioMain.DelayMilliseconds(iQueryTime, 1)
            strResult = IniFile.Config_ReadPath("DownloadConfig", "Result", "", strDownloadIniPath)
            If (strResult = "OK") Then
                bNeedDownload = False
                Exit For
            ElseIf (strResult = "Fail") Then
                bNeedDownload = True
                Exit For
            End If
        Next
        If (bNeedDownload = True) Then
            ' On Fail or timeout, one extra wait of iQueryTime runs before returning False.
            Call RadioMain.DelayMilliseconds(iQueryTime, 1)
        End If

        If (bNeedDownload = False) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function


    ''' <summary>
    ''' 将内存中IAP到APP区域的内容拷贝到校验缓冲区中
    ''' </summary>
    ''' <returns>返回执行的结果</returns>
    Public Function BackupIapBuffer() As Boolean
        ' Copies FlashImage into FlashVerifyImage from ConfigFieldDv, where LoadBinFiles places
        ' the IAP, through DealerCodeAddress, the APP end used by CopyAppBuffer. UpdateAllModels
        ' uses it to graft the newly built program onto a loaded template; everything outside that
        ' range keeps the template's own bytes.
        On Error GoTo lblError
        Dim i As Integer
        For i = ChannelParameters.ConfigFieldDv To ChannelParameters.DealerCodeAddress
            SoftAdjModule.FlashVerifyImage(i) = SoftAdjModule.FlashImage(i)
        Next
        Return True
lblError:
        MsgBox("20240429_213001", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function


    ''' <summary>
    ''' 更新Data文件夹中的写频文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateDataFolderFiles() As Boolean
        ' For each .la100 in the application's Data folder, finds the archive image for the file's
        ' TID. When the archive's APP date triple is strictly newer, the file's first 64 KiB are
        ' replaced with the archive's and the file is rewritten. Only files whose copied byte at
        ' ConfigFieldE-7 equals DeviceId.TidByte0 are written; those get TidByte1 at &HFD8E and at
        ' ConfigFieldE-6.
        On Error GoTo lblError

        Dim strFiles2() As String
        strFiles2 = IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\Data\", "*.la100")
        ChannelParameters.Config_Init()
        Dim strDefVoltCut100Path_30 As String
        Dim strTid As String
        Dim arrbytVoltCut() As Byte


        For Each myFile As String In strFiles2
            If (My.Computer.FileSystem.FileExists(myFile) AndAlso SoftAdjModule.LoadFileIntoBuffer(myFile)) Then
                ' The loaded file is copied out of FlashVerifyImage because the archive load below
                ' overwrites that buffer. BufferLimit must be at least FlashVerifyImage.Count for
                ' this copy to fit.
                ReDim arrbytVoltCut(SoftAdjModule.BufferLimit - 1)
                Array.Copy(SoftAdjModule.FlashVerifyImage, 0, arrbytVoltCut, 0, SoftAdjModule.FlashVerifyImage.Count)
                ' 取出型号
                strTid = RadioMain.ToHexByte(arrbytVoltCut(ChannelParameters.ConfigFieldE + 1)) _
                         & RadioMain.ToHexByte(arrbytVoltCut(ChannelParameters.ConfigFieldE + 0))

                ' 取出对应的型号的目录
                Dim strDir30 As String = JALNOVEX_SOFT_C_DIR & strTid & "\"
                ' The archive folder name is Hex(E+1) & Hex(E+0), the layout SyncSoftwareVersions
                ' uses when it creates the folder, so a file and its archive meet on the same TID.
                If (System.IO.Directory.Exists(strDir30)) Then
                    strDefVoltCut100Path_30 = GetFirstFileName(strDir30, ".la100")
                    ' 存档中的软件比当前文件中的新的话, 则更新
                    If (strDefVoltCut100Path_30 <> "" _
                        AndAlso SoftAdjModule.LoadFileIntoBuffer(JALNOVEX_SOFT_C_DIR & strTid & "\" & strDefVoltCut100Path_30) _
                        AndAlso IsNewerVersion(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 3) _
                                , SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 4) _
                                , SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 4) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE + 3) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE + 4) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE - 4))) Then
                        ' Only SaveBuffer.Count, 65536 bytes, is taken from the archive; bytes
                        ' above that keep the Data file's values.
                        Array.Copy(SoftAdjModule.FlashVerifyImage, 0, arrbytVoltCut, 0, SaveBuffer.Count)
                        ' The check reads the byte just copied from the archive, so the archive's
                        ' value at ConfigFieldE-7 decides whether the file is rewritten.
                        If (arrbytVoltCut(ChannelParameters.ConfigFieldE - 7) = DeviceId.TidByte0) Then
                            arrbytVoltCut(&HFD8E) = DeviceId.TidByte1
                            arrbytVoltCut(ChannelParameters.ConfigFieldE - 6) = arrbytVoltCut(&HFD8E)
                            System.IO.File.Delete(myFile)
                            SoftAdjModule.SaveDatFile(arrbytVoltCut, myFile)
                        End If
                    End If
                End If
            End If
        Next
        Return (True)
lblError:
        MsgBox("2024/10/10 15:05:15", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return (False)
    End Function


    ''' <summary>
    ''' 更新当前机型的写频文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateModelFiles() As Boolean
        ' Works like UpdateDataFolderFiles for the current device. The extension is .la plus
        ' ModelNumber (for example, 100 gives .la100), and the archive folder is built from
        ' ModelNumber and the two TID bytes. A strictly newer archive image supplies up to &H20000
        ' bytes. The file is rewritten only if the archive's ConfigFieldE+6 equals ModelNumber,
        ' E+0 equals TidByte1 and E+1 equals TidByte0.
        On Error GoTo lblError

        Dim strDefVoltCut100Path_30 As String
        Dim strModelNameBufferTx_ModelNameFir4 As String
        Dim strDir30 As String
        Dim strModelNameBufferTx_ModelNameLast2 As String = CStr(DeviceId.ModelNumber)    ' 机型号的最后2位
        ' The folder name puts TidByte0 first; since TidByte0 must sit at E+1, this matches the
        ' Hex(E+1) & Hex(E+0) order used elsewhere.
        strModelNameBufferTx_ModelNameFir4 = RadioMain.ToHexByte(DeviceId.TidByte0) _
                                            & RadioMain.ToHexByte(DeviceId.TidByte1)  ' 机型号的前4位
        strDir30 = "C:\RadioSoft\48164000\Model\" & strModelNameBufferTx_ModelNameLast2 & "\" & strModelNameBufferTx_ModelNameFir4 & "\"

        Dim strFiles_30() As String = IO.Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\Data\", "*.la" & strModelNameBufferTx_ModelNameLast2)

        ChannelParameters.Config_Init()
        Dim arrbytVoltCut() As Byte
        For Each myFile As String In strFiles_30
            If (My.Computer.FileSystem.FileExists(myFile) AndAlso SoftAdjModule.LoadFileIntoBuffer(myFile)) Then
                ReDim arrbytVoltCut(SoftAdjModule.BufferLimit - 1)
                Array.Copy(SoftAdjModule.FlashVerifyImage, 0, arrbytVoltCut, 0, SoftAdjModule.FlashVerifyImage.Count)
                If (System.IO.Directory.Exists(strDir30)) Then
                    strDefVoltCut100Path_30 = GetFirstFileName(strDir30 _
                                                                     , ".la" & strModelNameBufferTx_ModelNameLast2)
                    ' 存档中的软件比当前文件中的新的话, 则更新
                    If (strDefVoltCut100Path_30 <> "" _
                        AndAlso SoftAdjModule.LoadFileIntoBuffer(strDir30 & strDefVoltCut100Path_30) _
                        AndAlso IsNewerVersion(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 3) _
                                , SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 4) _
                                , SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 4) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE + 3) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE + 4) _
                                , arrbytVoltCut(ChannelParameters.ConfigFieldE - 4))) Then

                        ' &H20000 is 128 KiB, twice the span UpdateDataFolderFiles copies, so both
                        ' arrays must hold at least that many elements.
                        Array.Copy(SoftAdjModule.FlashVerifyImage, 0, arrbytVoltCut, 0, &H20000)
                        ' Not (a Or b Or c) holds only when all three bytes match, so an archive
                        ' for another model or TID is never written into the file.
                        If Not (arrbytVoltCut(ChannelParameters.ConfigFieldE + 6) <> DeviceId.ModelNumber _
                                Or arrbytVoltCut(ChannelParameters.ConfigFieldE + 0) <> DeviceId.TidByte1 _
                                Or arrbytVoltCut(ChannelParameters.ConfigFieldE + 1) <> DeviceId.TidByte0) Then
                            System.IO.File.Delete(myFile)
                            SoftAdjModule.SaveDatFile(arrbytVoltCut, myFile)
                        End If
                    End If
                End If
            End If
        Next
        Return (True)
lblError:
        MsgBox("2024-10-14 8:04:43", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return (False)
    End Function

#End Region

End Module
