''' <summary>
''' Gathers shared helpers for a tool that holds a flash image in gbytMcuFlash and a second image,
''' read from an archive file, in gbytMcuFlashTmp. JalnovexFetchSaveSoftNewVer compares the date and
''' compile-time bytes of the IAP and APP blocks in both images with IsNewerVersion. It copies the
''' newer block across with CopyIapBuffer or CopyAppBuffer and rewrites the .la100 file in the
''' per-model archive folder. DownloadLatestParams and DownloadP48Params drive an external update
''' program through an INI file and poll it for a result. The rest are byte-packing, bit,
''' string-parsing and form-layout helpers over the same globals.
''' </summary>
Module modCommonFunc

    Public Const JALNOVEX_SOFT_C_DIR As String = "C:\RadioSoft\20230716\100\"   ' LCM软件的存储路径
    Public gbytJalnovexSaveBuf(&HFFFF) As Byte   ' 64 KiB, the size of each saved .bin

    '读入FLASH空间内部数据

    Public Function CommonFunc_FetchW25qFileToBuf() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' 得到当前时间
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNowTime_YmdHms_Str() As String
        Dim strNowTime As String

        ' FormatString_Left gets "0" and each field's width, 4 for the year and 2 for the rest, so
        ' the fields join into one run of digits with the year first. DateTime.Now is read once
        ' for each field.
        strNowTime = "" _
                + FormatString_Left(CStr(DateTime.Now.Year), "0", 4) _
                + FormatString_Left(CStr(DateTime.Now.Month), "0", 2) _
                + FormatString_Left(CStr(DateTime.Now.Day), "0", 2) _
                + FormatString_Left(CStr(DateTime.Now.Hour), "0", 2) _
                + FormatString_Left(CStr(DateTime.Now.Minute), "0", 2) _
                + FormatString_Left(CStr(DateTime.Now.Second), "0", 2)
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
        On Error GoTo lblError

        ' File.GetLastWriteTime is called again for each field. The pieces join in the same
        ' year-first order and widths as GetNowTime_YmdHms_Str, so the two results line up field
        ' for field.
        strTime = FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Year), "0", 4) _
                      & FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Month), "0", 2) _
                      & FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Day), "0", 2) _
                      & FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Hour), "0", 2) _
                      & FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Minute), "0", 2) _
                      & FormatString_Left(CStr(System.IO.File.GetLastWriteTime(strPath).Second), "0", 2)

        GetFileModifyTime = strTime
        Exit Function
lblError:
        ' Any exception lands here. The error is reported through ShowErr, and the fixed
        ' eight-character value is returned instead of the longer normal result.
        ShowErr("modCommonFunc->GetFileModifyTime")
        GetFileModifyTime = "99999999"
    End Function

    ''' <summary>
    ''' 比较内存中的程序与存档目录中的程序的版本, 同步较新的IAP和APP, 并重新保存存档文件
    ''' </summary>
    ''' <param name="bAllowUpdateNowSoft">是否允许用存档中较新的程序更新内存中的程序</param>
    ''' <returns>返回true, 内存中的APP被更新</returns>
    ''' <remarks></remarks>
    Public Function JalnovexFetchSaveSoftNewVer(ByVal bAllowUpdateNowSoft As Boolean) As Boolean
        ' The memory image is gbytMcuFlash, and the archive image is what FetchFileDecChkDec
        ' leaves in gbytMcuFlashTmp. Each block moves one way at most: memory to archive when
        ' memory is strictly newer, or archive to memory only when bAllowUpdateNowSoft is set and
        ' the archive is strictly newer. The result is True only when the APP block moves from
        ' archive to memory.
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
        ' The archive folder name is ID+1 then ID+0 in hex (ID = giAPP_ID_ADDR_START): &H34 and &H12 give
        ' "...\1234\". This is the same order as characters 10 to 13 of the model folder name.
        strTidLow = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 0))
        strTidHigh = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 1))
        strDir = JALNOVEX_SOFT_C_DIR & strTidHigh & strTidLow & "\"
        ' The byte before the IAP ID and the two bytes before the APP ID are taken from the memory
        ' image. Later they start the archive file name, whatever iSaveMode is.
        strVoltCut = HexFormat(gbytMcuFlash(giIAP_ID_ADDR_START - 1))

        ' Sixteen bytes from ID - 7 are captured. Index 3 is ID - 4, the byte later passed to
        ' CompileTimeToHourMinute. Indices 10 and 11 are ID + 3 and ID + 4, the year-month and day
        ' bytes fed to IsNewerVersion.
        For i = 0 To arrbytIap.Count - 1
            arrbytIap(i) = gbytMcuFlash(i + giIAP_ID_ADDR_START - 7)
        Next
        strVoltCut2 = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 2)) _
                      & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 1))
        For i = 0 To arrbytApp.Count - 1
            arrbytApp(i) = gbytMcuFlash(i + giAPP_ID_ADDR_START - 7)
        Next

        ' The folder is created on first use so GetDirSuffixFileName has something to list. When
        ' it holds no archive, iSaveMode becomes 2 and the memory image is archived.
        If (System.IO.Directory.Exists(strDir) = False) Then
            My.Computer.FileSystem.CreateDirectory(strDir)
        End If

        GetDirSuffixFileName(strDir, ".la100")
        ' Only the first reported name is examined. The folder normally holds one file, because
        ' each save clears it first.
        If (gstrDirSuffixFileName.Count >= 1) Then
            If (gstrDirSuffixFileName(0) <> "") Then
                strFilePath = strDir & gstrDirSuffixFileName(0)
                If (My.Computer.FileSystem.FileExists(strFilePath)) Then
                    ' A file that fails FetchFileDecChkDec is deleted and iSaveMode stays 0, so
                    ' nothing is written on this call. The next call finds no file and saves the
                    ' memory image in mode 2.
                    If (FetchFileDecChkDec(strFilePath) = False) Then
                        My.Computer.FileSystem.DeleteFile(strFilePath)
                    Else
                        strVoltCutFile = HexFormat(gbytMcuFlashTmp(giIAP_ID_ADDR_START - 1))
                        For i = 0 To arrbytIapFile.Count - 1
                            arrbytIapFile(i) = gbytMcuFlashTmp(i + giIAP_ID_ADDR_START - 7)
                        Next
                        strVoltCut2File = HexFormat(gbytMcuFlashTmp(giAPP_ID_ADDR_START - 2)) _
                                          & HexFormat(gbytMcuFlashTmp(giAPP_ID_ADDR_START - 1))
                        For i = 0 To arrbytAppFile.Count - 1
                            arrbytAppFile(i) = gbytMcuFlashTmp(i + giAPP_ID_ADDR_START - 7)
                        Next

                        ' Arguments go (memory, archive), so True means the memory IAP is strictly
                        ' newer and is copied into the archive image. Equal dates and compile
                        ' bytes give False both ways, and nothing moves.
                        Dim bIapNewer As Boolean = IsNewerVersion(arrbytIap(10), arrbytIap(11), arrbytIap(3), arrbytIapFile(10), arrbytIapFile(11), arrbytIapFile(3))
                        If (bIapNewer) Then
                            CopyIapBuffer(False, gbytMcuFlash, gbytMcuFlashTmp)
                        ElseIf (bAllowUpdateNowSoft AndAlso IsNewerVersion(arrbytIapFile(10), arrbytIapFile(11), arrbytIapFile(3), arrbytIap(10), arrbytIap(11), arrbytIap(3))) Then
                            CopyIapBuffer(False, gbytMcuFlashTmp, gbytMcuFlash)
                        End If

                        bAppNewer = False
                        ' The same test for the APP block. Only an archive-to-memory APP copy sets
                        ' the return value.
                        bAppNewer = IsNewerVersion(arrbytApp(10), arrbytApp(11), arrbytApp(3), arrbytAppFile(10), arrbytAppFile(11), arrbytAppFile(3))
                        If (bAppNewer) Then
                            CopyAppBuffer(False, gbytMcuFlash, gbytMcuFlashTmp)
                        ElseIf (bAllowUpdateNowSoft AndAlso IsNewerVersion(arrbytAppFile(10), arrbytAppFile(11), arrbytAppFile(3), arrbytApp(10), arrbytApp(11), arrbytApp(3))) Then
                            CopyAppBuffer(False, gbytMcuFlashTmp, gbytMcuFlash)
                            bHaveNewApp = True
                        End If

                        If (bIapNewer Or bAppNewer) Then
                            ' Mode 1 rewrites the archive from gbytMcuFlashTmp with the newer
                            ' memory code merged in. Mode 2 saves the memory image because no
                            ' archive exists. Mode 0 means the archive is as new or newer, and
                            ' nothing is saved.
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
            ' The blocks are rebased so IAP indices 4 and 5 are giIAP_ID_ADDR_START + 3 and + 4, and
            ' APP indices 6 and 7 are giAPP_ID_ADDR_START + 3 and + 4: the same date bytes compared above.
            For i = 0 To arrbytIap.Count - 1
                If (iSaveMode = 1) Then
                    arrbytIap(i) = gbytMcuFlashTmp(i + giIAP_ID_ADDR_START - 1)
                Else
                    arrbytIap(i) = gbytMcuFlash(i + giIAP_ID_ADDR_START - 1)
                End If
            Next
            For i = 0 To arrbytApp.Count - 1
                If (iSaveMode = 1) Then
                    arrbytApp(i) = gbytMcuFlashTmp(i + giAPP_ID_ADDR_START - 3)
                Else
                    arrbytApp(i) = gbytMcuFlash(i + giAPP_ID_ADDR_START - 3)
                End If
            Next
            If (iSaveMode = 1) Then
                ' Compile-time bytes come from the image being saved, so this part of the name
                ' describes the file's contents. The first two parts of the name still come from
                ' the memory image.
                strIapTime = CompileTimeToHourMinute(gbytMcuFlashTmp(giIAP_ID_ADDR_START - 4))
                strAppTime = CompileTimeToHourMinute(gbytMcuFlashTmp(giAPP_ID_ADDR_START - 4))
            Else
                strIapTime = CompileTimeToHourMinute(gbytMcuFlash(giIAP_ID_ADDR_START - 4))
                strAppTime = CompileTimeToHourMinute(gbytMcuFlash(giAPP_ID_ADDR_START - 4))
            End If

            ' IAP ID - 1 = &HE1, APP ID - 2 = &H12 and APP ID - 1 = &H34 start the name as "E1_1234". The IAP and APP
            ' parts follow, each with a date and two compile-time pairs.
            strNewName = strVoltCut & "_" & strVoltCut2
            ' The year is the high nibble plus 20 and the month is the low nibble; the day is the
            ' second byte with bit 5 cleared. Each goes through PadLeft(2). Example: &H57 gives 25
            ' and 07, and a day byte of &H2E gives 14.
            strNewName = strNewName & "_IAP_" & (arrbytIap(4) \ 16 + 20).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytIap(4) And &HF).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytIap(5) And &HDF).ToString().PadLeft(2, "0"c)
            ' Characters 2-3 and 5-6 of the CompileTimeToHourMinute result are used, so the name
            ' depends on that string's layout.
            strNewName = strNewName & "_" & Mid(strIapTime, 2, 2) & Mid(strIapTime, 5, 2)
            strNewName = strNewName & "_APP_" & (arrbytApp(6) \ 16 + 20).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytApp(6) And &HF).ToString().PadLeft(2, "0"c) _
                         & CByte(arrbytApp(7) And &HDF).ToString().PadLeft(2, "0"c)
            strNewName = strNewName & "_" & Mid(strAppTime, 2, 2) & Mid(strAppTime, 5, 2)
            strNewName &= ".la100"

            ' The folder is emptied first so it holds only the new file, which the next
            ' GetDirSuffixFileName call on it returns first.
            ClearFolderFiles(strDir)
            ' Mode 1 writes the merged archive image and mode 2 writes the memory image, matching
            ' the source the name was built from.
            If (iSaveMode = 1) Then
                DpmrSaveFileOp(gbytMcuFlashTmp, strDir & strNewName)
            Else
                DpmrSaveFileOp(gbytMcuFlash, strDir & strNewName)
            End If
        End If

        Return (bHaveNewApp)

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

        ' The copy is unconditional whatever bForceUpdate is, and the return is always True.
        Dim i As Integer

        ' Copies 0 to giIAP_ADDR_END with both bounds included, so both arrays must be at least
        ' giIAP_ADDR_END + 1 long.
        For i = 0 To giIAP_ADDR_END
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
        ' Only the APP range is touched, so IAP bytes and anything outside the range keep their
        ' old values in the destination.
        Dim i As Integer
        ' Copies giAPP_ADDR_START to giAPP_ADDR_END with both bounds included.
        For i = giAPP_ADDR_START To giAPP_ADDR_END
            arrbytDstApp(i) = arrbytSrcApp(i)
        Next

        Return (True)
    End Function

    ''' <summary>
    ''' 计算APP区域的校验值, 并写入校验值的位置
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function JalnovexAppSoftAddChk() As Boolean
        ' Works in place on gbytMcuFlash and must run after the APP bytes before the checksum are
        ' final. Any later change to that span leaves the stored checksum stale.
        Dim i As Integer
        Dim iChecksum As Integer
        ' The sum starts at &H5AA5. A span whose bytes add up to &H0123 gives &H5BC8, stored as
        ' &HC8 at giAPP_CHK_ADDR_START and &H5B at giAPP_CHK_ADDR_END. An Integer holds the running sum for
        ' spans up to about 8 million bytes.
        iChecksum = &H5AA5
        For i = giAPP_ADDR_START To giAPP_CHK_ADDR_START - 1
            iChecksum = iChecksum + gbytMcuFlash(i)
        Next

        ' Mod &H100, and Mod &H10000 followed by \ &H100, split the low 16 bits of the sum into
        ' its low and high byte. Carries above 16 bits are dropped.
        gbytMcuFlash(giAPP_CHK_ADDR_START) = iChecksum Mod &H100
        gbytMcuFlash(giAPP_CHK_ADDR_END) = (iChecksum Mod &H10000) \ &H100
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
        ' Compares the three bytes in order, like digits: the first byte that differs decides, and
        ' the result is True only when the first set is strictly greater. Example: (&H57, &H0E,
        ' &H10) against (&H57, &H0E, &H0F) gives True. Swapped sets, or equal sets, give False.
        ' The day byte is compared raw, bit 5 included.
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
    ''' 删除文件夹下所有的文件
    ''' </summary>
    ''' <param name="strFolderPath">文件夹的存储位置</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ClearFolderFiles(ByVal strFolderPath As String) As Boolean

        On Error GoTo lblError
        Dim strFiles() As String
        Dim para As String


        ' Deletes only files directly in the folder, whatever their extension; subfolders stay. If
        ' a deletion fails, files already removed stay removed, and the handler shows the fixed
        ' code and returns False.
        strFiles = IO.Directory.GetFiles(strFolderPath)
        For Each para In strFiles
            System.IO.File.Delete(para)
        Next para
        Return (True)
lblError:
        MsgBox(" 230917_0931_01", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    ''' <summary>
    ''' 删除文件夹中指定后缀的文件
    ''' </summary>
    ''' <param name="strDir">文件夹</param>
    ''' <param name="strSuffix">后缀名, 含点, 如 ".hex" (比较方式同 GetDirSuffixFileName)</param>
    Public Function DelFileBySuffix(ByVal strDir As String, ByVal strSuffix As String) As Boolean
        On Error GoTo lblError
        Dim objFile As System.IO.FileInfo

        For Each objFile In New System.IO.DirectoryInfo(strDir).GetFiles
            ' GetExtension returns only the last extension, with its dot, so ".la100" matches
            ' "a.la100" but not "a.la100.bak". A failure stops the loop, reports through ShowErr
            ' and returns False, and earlier deletions are kept.
            If System.IO.Path.GetExtension(objFile.Name) = strSuffix Then
                objFile.Delete()
            End If
        Next objFile
        Return True
lblError:
        ShowErr("modCommonFunc->DelFileBySuffix")
        Return False
    End Function

    ''' <summary>
    ''' 两个字节合成16位数据: 第一个是低字节, 第二个是高字节 (HEX记录的地址: 低字节在 (2), 高字节在 (1))
    ''' </summary>
    Public Function TwoU8DatToU16(ByVal bytLow As Byte, ByVal bytHigh As Byte) As Integer
        ' Example: (&H34, &H12) gives &H1234 = 4660. The sum stays within 0 to 65535.
        Return CInt(bytLow) + (CInt(bytHigh) << 8)
    End Function

    ''' <summary>
    ''' 设置或清除闪存数据中某字节的一位, 其余各位不变
    ''' </summary>
    Public Sub FlashBitSetClr(ByVal iAddr As Integer, ByVal bytBit As Byte, ByVal bOn As Boolean)
        ' bytBit is a mask and may hold several bits. Clearing &H04 from &HFF gives &HFB; setting
        ' it on &HF0 gives &HF4.
        If bOn Then
            gbytMcuFlash(iAddr) = gbytMcuFlash(iAddr) Or bytBit
        Else
            gbytMcuFlash(iAddr) = gbytMcuFlash(iAddr) And (Not bytBit)
        End If
    End Sub

    ''' <summary>
    ''' 16位数据写入两个字节: 低字节在 iOffset, 高字节在 iOffset + 1 (与 TwoU8DatToU16 读回的次序相同)
    ''' </summary>
    Public Sub WriteWord(ByVal u16Dat As UShort, ByVal arrbytBuf() As Byte, ByVal iOffset As Integer)
        ' The array is passed ByVal, but an array is a reference, so the writes land in the
        ' caller's buffer. &H1234 at offset 10 stores &H34 at 10 and &H12 at 11, so iOffset + 1
        ' must be in range.
        arrbytBuf(iOffset) = CByte(u16Dat And &HFF)
        arrbytBuf(iOffset + 1) = CByte(u16Dat >> 8)
    End Sub

    ''' <summary>
    ''' 三个字节合成24位数据: 第一个是低字节 (与 DmrSmCfgModule 中 +1/+2/+3 三字节的次序相同: 低 + 中 * &H100 + 高 * &H10000)
    ''' </summary>
    Public Function LongFromUnsignedChar(ByVal bytLow As Byte, ByVal bytMid As Byte, ByVal bytHigh As Byte) As Long
        ' Example: (&H56, &H34, &H12) gives &H123456. The result always lies within 0 to &HFFFFFF.
        Return CLng(bytLow) + CLng(bytMid) * &H100L + CLng(bytHigh) * &H10000L
    End Function

    ''' <summary>
    ''' 24位数据写入三个字节: 低字节在 iOffset (与 LongFromUnsignedChar 读回的次序相同)
    ''' </summary>
    Public Sub UnsignedCharFromLong(ByVal lDat As Long, ByVal arrbytBuf() As Byte, ByVal iOffset As Integer)
        ' Only bits 0 to 23 are stored, and higher bits are dropped. &H01123456 stores &H56, &H34
        ' and &H12, which read back as &H123456.
        arrbytBuf(iOffset) = CByte(lDat And &HFF)
        arrbytBuf(iOffset + 1) = CByte((lDat >> 8) And &HFF)
        arrbytBuf(iOffset + 2) = CByte((lDat >> 16) And &HFF)
    End Sub

    ''' <summary>
    ''' 窗体初始化期间: 主窗口中其它打开的子窗体暂不可操作 (FrmEnableOnOpOtherForm 恢复)
    ''' </summary>
    Public Sub FrmDisableOnOpOtherForm(ByVal frm As Form)
        Dim frmOther As Form
        ' Every MDI child of frmMultiMain except frm is disabled, and frm keeps its own state.
        For Each frmOther In frmMultiMain.MdiChildren
            If frmOther IsNot frm Then frmOther.Enabled = False
        Next
    End Sub

    Public Sub FrmEnableOnOpOtherForm(ByVal frm As Form)
        Dim frmOther As Form
        ' Re-enables every other child unconditionally, including any that were already disabled
        ' for another reason before the matching disable call.
        For Each frmOther In frmMultiMain.MdiChildren
            If frmOther IsNot frm Then frmOther.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' 窗体填充期间: 控件的变化事件不写回数据 (事件函数见 giPcProgramOptMask <> 0 即退出), 与 ResumeEvents 成对
    ''' </summary>
    Public Sub SuspendEvents(ByVal frm As Form)
        ' Each call must be matched by one ResumeEvents call, including on error paths; otherwise
        ' the mask stays raised and the change handlers keep returning early.
        ProgramOptMask_Inc()
    End Sub

    Public Sub ResumeEvents(ByVal frm As Form)
        ProgramOptMask_Dec()
    End Sub

    ''' <summary>
    ''' 重绘窗体并处理 iCnt 次消息队列, 让填充后的控件在事件恢复前更新完毕
    ''' </summary>
    Public Sub PumpEvents(ByVal frm As Form, ByVal iCnt As Integer)
        Dim i As Integer
        ' Update repaints pending invalid areas at once. Each DoEvents then runs queued messages,
        ' which may run other event handlers before this returns. An iCnt of 0 or less only
        ' repaints.
        frm.Update()
        For i = 1 To iCnt
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' 窗体准备: 控件超出窗口时可滚动查看
    ''' </summary>
    Public Sub Common_PrepareForm(ByVal frm As Form)
        frm.AutoScroll = True
    End Sub

    ''' <summary>
    ''' 界面语言为 iLangSel (如 3: 英文, 文字较长) 时, 标签、复选框、单选框按文字自动调整宽度
    ''' </summary>
    Public Sub Common_ControlsAutoSize(ByVal ctlParent As Control, ByVal iLangSel As Integer)
        Dim ctl As Control
        ' Runs only when gintLangSel equals iLangSel, so other languages keep the designer widths.
        If gintLangSel <> iLangSel Then Exit Sub
        For Each ctl In ctlParent.Controls
            If TypeOf ctl Is Label OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is RadioButton Then
                ctl.AutoSize = True
            End If
            ' Recursion reaches controls inside containers. The same language test repeats at each
            ' level and passes there.
            If ctl.HasChildren Then Common_ControlsAutoSize(ctl, iLangSel)
        Next
    End Sub

    ''' <summary>
    ''' 标签变宽后, 同一行中被它盖住的右侧控件右移到标签之后 (在 Common_ControlsAutoSize 之后调用)
    ''' </summary>
    Public Sub Common_ControlsLineUp(ByVal ctlParent As Control)
        Dim ctlA As Control
        Dim ctlB As Control
        For Each ctlA In ctlParent.Controls
            If ctlA.HasChildren Then Common_ControlsLineUp(ctlA)
            If TypeOf ctlA Is Label Then
                For Each ctlB In ctlParent.Controls
                    ' Moves sibling B when its left edge lies after label A's left edge but before
                    ' A.Right + 3, and the two overlap vertically. Example: a label spanning 10 to
                    ' 90 with a text box at Left 80 in the same row moves the box to 93. It is a
                    ' single pass in collection order, so a shift does not by itself push controls
                    ' further right.
                    If ctlB IsNot ctlA AndAlso ctlB.Left > ctlA.Left AndAlso ctlB.Left < ctlA.Right + 3 _
                        AndAlso ctlB.Top < ctlA.Bottom AndAlso ctlB.Bottom > ctlA.Top Then
                        ctlB.Left = ctlA.Right + 3
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' 按界面语言重排窗体: 文字自动调宽, 再把被盖住的控件右移
    ''' </summary>
    Public Sub ApplyFormScale(ByVal frm As Form, ByVal iLangSel As Integer)
        ' Auto-sizing comes first because the line-up reads each label's Right, which reflects the
        ' wider text only after AutoSize is set.
        Common_ControlsAutoSize(frm, iLangSel)
        Common_ControlsLineUp(frm)
    End Sub

    ''' <summary>
    ''' 十六进制字符串转数值 (如配置文件中 "_FirAddr" 的 8 位地址)
    ''' </summary>
    ''' <param name="strHex">每个字符都须是十六进制数字</param>
    ''' <param name="iValue">转换成功时的数值; 失败时不变</param>
    ''' <param name="iMax">数值的上限</param>
    ''' <returns>空串、含非十六进制字符或数值大于 iMax 时返回 False</returns>
    Public Function TryParseHex(ByVal strHex As String, ByRef iValue As Integer, ByVal iMax As Integer) As Boolean
        Dim i As Integer
        Dim iDigit As Integer
        Dim lValue As Long = 0

        If Len(strHex) = 0 Then Return False
        For i = 1 To Len(strHex)
            ' InStr gives 0 for a character outside the digit set, so iDigit becomes -1 and
            ' parsing fails. UCase lets lowercase digits through.
            iDigit = InStr("0123456789ABCDEF", UCase(Mid(strHex, i, 1))) - 1
            If iDigit < 0 Then Return False
            lValue = lValue * 16 + iDigit
            ' Checking after each digit stops a long string before the Long can overflow. Example:
            ' "1A" with iMax 255 gives 26, while "1FF" fails once 511 exceeds 255.
            If lValue > iMax Then Return False
        Next i
        iValue = CInt(lValue)
        Return True
    End Function

    ''' <summary>
    ''' 按分隔符拆分字符串 (如配置文件中 "_ColCode" 的列码), 每段一项
    ''' </summary>
    Public Sub SplitToStrings(ByRef arrstrOut() As String, ByVal strText As String, ByVal chSep As Char)
        ' Split keeps empty items: "a,,b" gives three items with "" in the middle, and "" gives
        ' one empty item.
        arrstrOut = Split(strText, chSep)
    End Sub

    ''' <summary>
    ''' 按分隔符拆分字符串为整数 (如配置文件中 "_ColName"、"_ColWidth"), 每段一项
    ''' </summary>
    Public Sub SplitToIntegers(ByRef arriOut() As Integer, ByVal strText As String, ByVal chSep As Char)
        Dim arrstrPart() As String = Split(strText, chSep)
        Dim i As Integer

        ReDim arriOut(arrstrPart.Length - 1)
        For i = 0 To arrstrPart.Length - 1
            ' Val reads the leading number and yields 0 for text that does not start with one, so
            ' "12px" gives 12 and "" gives 0. CInt rounds halves to even, so "2.5" gives 2 and
            ' "3.5" gives 4. A value beyond the Integer range throws.
            arriOut(i) = CInt(Val(arrstrPart(i)))
        Next i
    End Sub

    ''' <summary>
    ''' 控件靠右排列: 右边缘对齐到 iRight (如 Label 排到其后控件的左边)
    ''' </summary>
    Public Sub TextBoxRightShow_by_TextBox(ByVal iRight As Integer, ByVal ctl As Control)
        ' Example: iRight 200 and a width of 50 give Left 150. The width is left unchanged.
        ctl.Left = iRight - ctl.Width
    End Sub

    ''' <summary>
    ''' 从指定的文件夹中读到第一个指定后缀的文件名
    ''' </summary>
    ''' <param name="strDir">指定的文件夹</param>
    ''' <param name="strSuffix">后缀名</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFirstFileName(ByVal strDir As String _
                                    , ByVal strSuffix As String) As String
        Dim i As Integer
        Dim strFile As String
        Dim strAllFile() As String
        strFile = ""

        ' "First" is the order GetDirSuffixFileName reports, and "" is returned when nothing matches.
        ' The archive folders hold a single file, so there the choice does not matter.
        GetDirSuffixFileName(strDir, strSuffix)

        If (gstrDirSuffixFileName.Count >= 1) Then
            ReDim strAllFile(gstrDirSuffixFileName.Count - 1)

            For i = 0 To strAllFile.Count - 1
                strAllFile(i) = gstrDirSuffixFileName(i)
            Next
            ' The name comes back without the folder, and callers join it to strDir themselves.
            strFile = strAllFile(0)
        End If

        Return strFile
    End Function


    Public Function DownloadLatestParams(ByVal bShowStatus As Boolean _
                                   , ByVal strUid As String _
                                   , ByVal bOpenFile As Boolean) As Boolean
        Dim proPullCodePlug As New System.Diagnostics.Process  ' 更新代码插件进程
        ' The button stays disabled for the whole exchange and is enabled again just before
        ' returning.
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

        ' The exchange with the external program goes through this INI file. UpdateUid and UID are
        ' set and Result is emptied before the program starts, so a Result left from an earlier
        ' run is not read as this run's answer.
        strDownloadIniPath = "C:\RadioSoft\UpdateFile\TordavikFileUd.ini"
        WritePathIni(strDownloadIniPath, "DownloadConfig", "UpdateUid", "True")
        WritePathIni(strDownloadIniPath, "DownloadConfig", "UID", strUid)
        WritePathIni(strDownloadIniPath, "DownloadConfig", "Result", "")

        KillProcess("Soft_Update_V10_LCQ_111_222")

        proPullCodePlug.StartInfo.FileName = (System.Windows.Forms.Application.StartupPath) _
                                                       & "\" & "Soft_Update_V10_LCQ_111_222.exe"
        proPullCodePlug.Start()
        Call DelayNms(300, 1)
        If (bShowStatus = True) Then
            ' 显示下载的过程
            frmRadioInfo.lblRadioInfo_23.Text = "正在处理,请稍候...  "
        End If

        bNeedDownload = True
        ' Result is polled once a second for up to 11 reads after a 300 ms start delay. "OK" means
        ' success, "Fail" stops at once, and any other value keeps waiting; a timeout is handled
        ' like "Fail".
        For iCnt = 0 To 10
            Call DelayNms(1000, 1)
            strResult = ReadPathIni(strDownloadIniPath, "DownloadConfig", "Result")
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
                ' Each waiting second prepends a space to the status text, showing that the wait
                ' is still going.
                frmRadioInfo.lblRadioInfo_23.Text = " " & frmRadioInfo.lblRadioInfo_23.Text
            End If
        Next
        If (bNeedDownload = True) Then
            If (bShowStatus = True) Then
                frmRadioInfo.lblRadioInfo_23.Text = "未取出最新调试参数!"
            End If
            Call DelayNms(1000, 1)
        End If

        If (bNeedDownload = False) Then ' 有最新的调试参数的话
            Dim arrbytAppLocalRamOld(15) As Byte

            ' The file is looked for in the folder named by strUid under JALNOVEX_SOFT_C_DIR, the
            ' same root JalnovexFetchSaveSoftNewVer writes to.
            strSrcVoltCut100Path = JALNOVEX_SOFT_C_DIR & strUid & "\"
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

                    ' The per-UID folder under the program's Item folder is deleted with its
                    ' contents, so only the newly copied file remains there.
                    If (System.IO.Directory.Exists(strRadioDir) = True) Then
                        IO.Directory.Delete(strRadioDir, True)
                    End If

                    strDstVoltCut100Path = strRadioDir & strDefVoltCut100Path
                    FileIO.FileSystem.CopyFile(strSrcVoltCut100Path, strDstVoltCut100Path, True)

                    ' FF10, FF11 and FDB0 to FDBF of the image in memory are carried into the
                    ' downloaded file.
                    bytTid_LocalRamOld = gbytMcuFlash(&HFF10)
                    bytVerId_LocalRamOld = gbytMcuFlash(&HFF11)
                    For iCnt = 0 To arrbytAppLocalRamOld.Count - 1
                        arrbytAppLocalRamOld(iCnt) = gbytMcuFlash(&HFDB0 + iCnt)
                    Next

                    ' If FetchFileDecChkDec fails, the copied file stays as downloaded and is
                    ' still opened when bOpenFile is set.
                    If (FetchFileDecChkDec(strDstVoltCut100Path)) Then   ' 打开文件
                        gbytMcuFlashTmp(&HFF10) = bytTid_LocalRamOld
                        gbytMcuFlashTmp(&HFF11) = bytVerId_LocalRamOld
                        For iCnt = 0 To arrbytAppLocalRamOld.Count - 1
                            gbytMcuFlashTmp(&HFDB0 + iCnt) = arrbytAppLocalRamOld(iCnt)
                        Next
                        DpmrSaveFileOp(gbytMcuFlashTmp, strDstVoltCut100Path)
                    End If
                    If (bOpenFile = True) Then
                        DpmrOpenFile(strDstVoltCut100Path)
                    End If
                End If
            End If
        End If

        frmRadioInfo.btnDownloadNewVer.Enabled = True
        ' The result reflects only the Result read from the INI file, so a missing folder or file
        ' after "OK" still returns True.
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
        ' Uses the same INI handshake as DownloadLatestParams with a separate INI file and
        ' program. It only reports the Result and changes neither the forms nor the flash images.
        Dim proPullCodePlug As New System.Diagnostics.Process  ' 更新代码插件进程
        Dim bNeedDownload As Boolean
        Dim strDownloadIniPath As String
        Dim iCnt As Integer
        Dim strResult As String

        strDownloadIniPath = "C:\RadioSoft\UpdateFile\240909_P48.ini"
        WritePathIni(strDownloadIniPath, "DownloadConfig", "UpdateUid", "True")
        WritePathIni(strDownloadIniPath, "DownloadConfig", "UID", strUid)

        WritePathIni(strDownloadIniPath, "DownloadConfig", "Result", "")

        KillProcess("Soft_Update_V10_LCQ_240909_48")

        proPullCodePlug.StartInfo.FileName = (System.Windows.Forms.Application.StartupPath) _
                                                       & "\" & "Soft_Update_V10_LCQ_240909_48.exe"
        proPullCodePlug.Start()  ' 启动更新代码方面的插件

        ' 10秒之内没有得到结果, 则返回失败
        Call DelayNms(100, 1)
        bNeedDownload = True
        ' The loop runs 10000 \ iQueryTime + 1 times, so an iQueryTime of 500 gives 21 reads,
        ' roughly 10.5 s after the first 100 ms. iQueryTime must be positive: 0 raises a division
        ' error, which this function does not catch.
        For iCnt = 0 To ((1000 * 10) \ iQueryTime)
            Call DelayNms(iQueryTime, 1)
            strResult = ReadPathIni(strDownloadIniPath, "DownloadConfig", "Result")
            If (strResult = "OK") Then
                bNeedDownload = False
                Exit For
            ElseIf (strResult = "Fail") Then
                bNeedDownload = True
                Exit For
            End If
        Next
        If (bNeedDownload = True) Then
            ' One more poll interval passes before failure is returned.
            Call DelayNms(iQueryTime, 1)
        End If

        If (bNeedDownload = False) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

End Module
