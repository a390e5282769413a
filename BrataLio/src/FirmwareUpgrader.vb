Option Compare Text

Module FirmwareUpgrader

    ''' <summary>
    ''' Fills the unused slots of the probe list in RunUpgrade, and the probe loop stops at the
    ''' first slot that holds it. Under Option Compare Text the match ignores case.
    ''' </summary>
    Public Const MCU_SORT_NONE_FLAG = "None"
    ''' <summary>
    ''' Holds the sort that last answered the probe in RunUpgrade, so that sort is tried first next
    ''' time. Until it is set it is Nothing, and Visual Basic's string = treats Nothing as equal to
    ''' an empty string. So the first run probes the empty sort first and the L24 sort second.
    ''' </summary>
    Public LastUpgradeModel As String
    ''' <summary>
    ''' Compared with the HexFormat text of flash byte 64909 to decide whether an L24 image gets a
    ''' forced model byte. The comparison ignores case under Option Compare Text.
    ''' </summary>
    Public ForceUpdateCode As String
    ''' <summary>
    ''' Parsed as hexadecimal, and only its low eight bits become the forced model byte; text that
    ''' does not parse gives 0. For example, "1A" gives 26 and "1FF" gives 255.
    ''' </summary>
    Public ForceUpdateHexValue As String
    ''' <summary>
    ''' Records names already handled this session, so each download runs at most once per process.
    ''' It has 501 slots (upper bound 500), filled front to back into the first empty one and never
    ''' cleared here. When all slots are full a new name is not stored, so its download can repeat.
    ''' RunUpgrade stores both bare L24 ids and full SOFT_P48 file names here; their forms differ,
    ''' so they never match each other.
    ''' </summary>
    Public ProcessedL48Names(500) As String
    ''' <summary>
    ''' Uses the same slot scheme as ProcessedL48Names, but only RegisterL24Image uses it, for L24
    ''' ids.
    ''' </summary>
    Public ProcessedL24Names(500) As String

    ''' <summary>
    ''' Finds which radio sort answers and fetches an update image when the network is up. It then
    ''' loads the stored image for that sort, checks that the image's id bytes match the radio,
    ''' patches the model byte for L24 images and writes flash. Returns True only after WriteFlash
    ''' succeeds. Any failed step goes to L0, and a run-time error goes to L1; both show a message
    ''' and return False.
    ''' </summary>
    Public Function RunUpgrade() As Boolean
        On Error GoTo L1

        Dim i As Integer
        Dim bFind As Boolean

        Dim strSoftFilePath As String

        ' Both buttons stay disabled while the upgrade runs; the success path and L0 turn them
        ' back on.
        frmSoftAppUpdate.btnSoftAppUpdate_0.Enabled = False
        frmSoftAppUpdate.btnSoftAppUpdate_1.Enabled = False

        Dim strSoftAppStamp As String = ""
        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = False

        ' Has eleven slots (bounds 0 to 10). Slot 0 gets the remembered sort and slot 1 the other
        ' known sort, so at most two probes run. A remembered empty or unset sort gives empty then
        ' L24, and a remembered L24 gives L24 then empty. Any other remembered value is probed
        ' alone and later fails the sort check.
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
        ' Each probe sets the baud rate and the gstrMcuSort global before AddrInitOp and
        ' RdIapAppIdShowVer run, so these steps must keep this order. The label shows the attempt
        ' index, 0 or 1.
        For i = 0 To arrRadioSort.Count - 1
            If arrRadioSort(i) = MCU_SORT_NONE_FLAG Then Exit For

            giComBps = 115200

            If arrRadioSort(i) = "LYCG003" Then
                giComBps = 230400
            End If

            gstrMcuSort = arrRadioSort(i)

            AddrInitOp()
            frmSoftAppUpdate.lblSoftAppUpdate_0.Text = mstrSoftFace(1125) & "... " & i
            ' On success the sort is remembered and the loop stops, leaving gstrMcuSort on the
            ' sort that answered for all later steps.
            bResult = RdIapAppIdShowVer(3)
            If bResult Then
                LastUpgradeModel = gstrMcuSort
                Exit For
            End If
        Next

        If bResult Then

            frmSoftAppUpdate.txtSoftAppUpdate_0.Text = frmRadioInfo.txtRadioInfo_3.Text
            frmSoftAppUpdate.txtSoftAppUpdate_1.Text = frmRadioInfo.txtRadioInfo_4.Text

            ' The radio's two id bytes come from indices 0 and 1 for the empty sort, and from 7
            ' and 8 for L24. They are compared with the image's id bytes later and form the hex id
            ' used in file names.
            If gstrMcuSort = "" Then
                arrSoftAppMcu2(0) = gbytRdAppIdVer(0)
                arrSoftAppMcu2(1) = gbytRdAppIdVer(1)
            ElseIf gstrMcuSort = "LYCG003" Then
                arrSoftAppMcu2(0) = gbytRdAppIdVer_LYC(7)
                arrSoftAppMcu2(1) = gbytRdAppIdVer_LYC(8)
            Else
                GoTo L0
            End If

            ' For L24 the device identity is read as well; if the read fails, the upgrade aborts
            ' with an empty version label.
            If gstrMcuSort = "LYCG003" Then
                RdWrGrpAddrOp_ClrBuf()
                bResult = ModuJalnovexComOp_ReadDeviceIdentity(False, False)
                If bResult = False Then
                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = ""
                    GoTo L0
                End If
                strSoftAppVer = frmRadioInfo.txtRadioInfo_27.Text

                ' Texts of 38 or more characters lose their first nine: a 40-character text keeps
                ' characters 10 to 40, 31 in all. Shorter texts are shown whole.
                If Len(strSoftAppVer) >= 38 Then
                    strSoftAppVer = Mid(strSoftAppVer, 10, Len(strSoftAppVer) - 9)
                End If
                frmSoftAppUpdate.lblSoftAppUpdate_3.Text = strSoftAppVer

                DelayNms(10, 1)
            End If

            strSoftFilePath = ""
            RdWrGrpAddrOp_ClrBuf()

            If gstrMcuSort = "" Then
                arrSoftAppMcu2(0) = gbytRdAppIdVer(0)
                arrSoftAppMcu2(1) = gbytRdAppIdVer(1)

                ' Builds the local image name from a prefix, the version byte as three digits, the
                ' two id bytes in HexFormat form (high byte first) and the version again as the
                ' extension. It gives P48_006_0816.la006 for version 6 when HexFormat writes the
                ' id bytes as 08 and 16.
                strSoftFilePath = "P48_" &
                    String.Format("{0:D3}", gbytRdAppIdVer(6)) & "_" &
                    HexFormat(gbytRdAppIdVer(1)) &
                    HexFormat(gbytRdAppIdVer(0)) &
                    ".la" &
                    String.Format("{0:D3}", gbytRdAppIdVer(6))

                ' Sets the last 1024 addresses up to giAPP_ADDR_END first, then the range from
                ' giAPP_ADDR_START to just below them. Together they cover the whole application
                ' area without overlap.
                RdWrGrpAddrOp_SetAddr(giAPP_ADDR_END - 1023, giAPP_ADDR_END)
                RdWrGrpAddrOp_SetAddr(giAPP_ADDR_START, giAPP_ADDR_END - 1024)
            ElseIf gstrMcuSort = "LYCG003" Then
                arrSoftAppMcu2(0) = gbytRdAppIdVer_LYC(7)
                arrSoftAppMcu2(1) = gbytRdAppIdVer_LYC(8)

                ' Uses the same name pattern for L24, with the version from index 13 and the id
                ' from indices 8 and 7. The whole application area is set as one range.
                strSoftFilePath = "L24_" &
                    String.Format("{0:D3}", gbytRdAppIdVer_LYC(13)) & "_" &
                    HexFormat(gbytRdAppIdVer_LYC(8)) &
                    HexFormat(gbytRdAppIdVer_LYC(7)) &
                    ".la" &
                    String.Format("{0:D3}", gbytRdAppIdVer_LYC(13))

                RdWrGrpAddrOp_SetAddr(giAPP_ADDR_START, giAPP_ADDR_END)
            Else
                GoTo L0
            End If

            If gstrMcuSort = "LYCG003" Then
                ' For L24 the latest files are downloaded once per id per session;
                ' strSoftAppMonthDay is the id in hex, high byte first.
                If gbNetworkAvailable Then
                    strSoftAppMonthDay = HexFormat(arrSoftAppMcu2(1)) & HexFormat(arrSoftAppMcu2(0))

                    bFind = False
                    For i = 0 To ProcessedL48Names.Count - 1
                        If strSoftAppMonthDay = ProcessedL48Names(i) Then
                            bFind = True
                            Exit For
                        End If
                    Next

                    If bFind = False Then

                        ' Records the id before the download, so a failed download is not retried
                        ' in this process.
                        For i = 0 To ProcessedL48Names.Count - 1
                            If ProcessedL48Names(i) = "" Then
                                ProcessedL48Names(i) = strSoftAppMonthDay
                                Exit For
                            End If
                        Next

                        bResult = DownloadLatestParams(False, strSoftAppMonthDay, False)

                        If bResult = True Then
                            Dim strSoftAppFiles As String
                            Dim strSoftAppFile1Name As String
                            Dim strSoftAppFile2Name As String

                            strSoftAppFiles = "C:\RadioSoft\20230716\100\" & strSoftAppMonthDay & "\"

                            GetDirSuffixFileName(strSoftAppFiles, ".la100")
                            ' Uses only a folder holding exactly one .la100 file; none or several
                            ' leave the Data copy as it was.
                            If gstrDirSuffixFileName.Count = 1 Then
                                strSoftAppFile1Name = strSoftAppFiles & gstrDirSuffixFileName(0)
                                ' Names the copy with version 100, so the load below finds it only
                                ' when the radio's version byte (index 13) also formats as 100.
                                strSoftAppFile2Name = System.Windows.Forms.Application.StartupPath & "\Data\L24_100_" & strSoftAppMonthDay & ".la100"

                                strSoftAppStamp = "240831_103208"


                                ' Deletes the old copy first, because an earlier copy was set
                                ' hidden and File.Copy will not overwrite a hidden file.
                                If System.IO.File.Exists(strSoftAppFile2Name) Then
                                    System.IO.File.Delete(strSoftAppFile2Name)
                                End If

                                System.IO.File.Copy(strSoftAppFile1Name, strSoftAppFile2Name, True)

                                If System.IO.File.Exists(strSoftAppFile2Name) Then
                                    Dim fi As System.IO.FileInfo
                                    fi = New System.IO.FileInfo(strSoftAppFile2Name)
                                    ' Adds the hidden flag and keeps the file's other attributes.
                                    If (fi.Attributes And System.IO.FileAttributes.Hidden) <> System.IO.FileAttributes.Hidden Then fi.Attributes = fi.Attributes Or System.IO.FileAttributes.Hidden
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            ' For the empty sort, downloads the encrypted SOFT_P48 file for this version and id
            ' once per session, then copies it into Data under the local image name built above.
            If gstrMcuSort = "" AndAlso gbNetworkAvailable Then
                strSoftAppMonthDay = HexFormat(arrSoftAppMcu2(1)) & HexFormat(arrSoftAppMcu2(0))

                Dim strSoftAppV As String
                strSoftAppV = FormatString_Left(gbytRdAppIdVer(6), "0", 3)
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

                    ' Records the name before the download, so it is tried at most once per
                    ' process even if it fails.
                    bResult = DownloadP48Params(strSoftAppFile1Name, 200)
                    If bResult = True Then
                        Dim strSoftAppFiles As String
                        Dim strSoftAppFile2Name As String

                        ' The downloaded file is read from a fixed download folder under the same
                        ' name passed to DownloadP48Params, and it is copied rather than moved.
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

            ' A missing local image fails the upgrade, whether or not a download ran.
            strSoftFilePath = System.Windows.Forms.Application.StartupPath & "\Data\" & strSoftFilePath
            If My.Computer.FileSystem.FileExists(strSoftFilePath) Then

                If gstrMcuSort = "LYCG003" Then
                    bResult = DpmrReadFileOp(strSoftFilePath, False)
                ElseIf gstrMcuSort = "" Then

                    Dim bSoftAppAllFileData() As Byte
                    ' Decrypts P48 images with the shared password, then decodes them with
                    ' SoftAppDecEncCode, which changes the array in place. This order mirrors
                    ' PrepareL48Files, which codes first and encrypts second.
                    bSoftAppAllFileData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strSoftFilePath), NativeCrypto.EncStringP48)
                    SoftAppDecEncCode(False, bSoftAppAllFileData, 0, bSoftAppAllFileData.Count)
                    ' Copies the result into gbytMcuFlash only if it is exactly 131072 bytes (128
                    ' KiB); any other length fails.
                    If bSoftAppAllFileData.Count = 131072 Then
                        Array.Copy(bSoftAppAllFileData, 0, gbytMcuFlash, 0, bSoftAppAllFileData.Count)
                        bResult = True
                    Else
                        bResult = False
                    End If
                Else
                    bResult = False
                End If

                If bResult Then

                    arrSoftFileMcu2(0) = gbytMcuFlash(giAPP_ID_ADDR_START)
                    arrSoftFileMcu2(1) = gbytMcuFlash(giAPP_ID_ADDR_START + 1)

                    ' Rejects the image if either id byte differs from the radio's, so an image
                    ' built for another id is never written.
                    If arrSoftFileMcu2(0) <> arrSoftAppMcu2(0) Or arrSoftFileMcu2(1) <> arrSoftAppMcu2(1) Then
                        bResult = False
                    End If
                End If
            Else
                bResult = False
            End If

            If bResult Then

                If gstrMcuSort = "" Then
                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = RadioInfoReadAlternateModelName()
                End If

                If gstrMcuSort = "LYCG003" Then
                    frmSoftAppUpdate.lblSoftAppUpdate_4.Text = ""
                    ' A forced model applies when byte 64909 matches ForceUpdateCode and equals
                    ' the byte seven below giAPP_ID_ADDR_START. Otherwise, if those two bytes
                    ' agree with the radio's index 0 byte, the radio's own index 1 byte is kept as
                    ' the model. If neither holds, the image is written unchanged and the label
                    ' stays hidden.
                    If HexFormat(gbytMcuFlash(64909)) = ForceUpdateCode AndAlso gbytMcuFlash(64909) = gbytMcuFlash(giAPP_ID_ADDR_START - 7) Then
                        Dim iReval As Integer
                        If Integer.TryParse(ForceUpdateHexValue, Globalization.NumberStyles.HexNumber, Nothing, iReval) Then
                            gbytMcuFlash(64910) = iReval And 255
                        Else
                            gbytMcuFlash(64910) = 0
                        End If
                        ' Writes the chosen value both at 64910 and six below giAPP_ID_ADDR_START,
                        ' so the two places agree.
                        gbytMcuFlash(giAPP_ID_ADDR_START - 6) = gbytMcuFlash(64910)
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = True
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Text = "Force Update Model To: " & gbytMcuFlash(64910)
                    ElseIf (gbytMcuFlash(64909) = gbytMcuFlash(giAPP_ID_ADDR_START - 7)) AndAlso (gbytMcuFlash(giAPP_ID_ADDR_START - 7) = gbytRdAppIdVer_LYC(0)) Then
                        gbytMcuFlash(64910) = gbytRdAppIdVer_LYC(1)
                        gbytMcuFlash(giAPP_ID_ADDR_START - 6) = gbytMcuFlash(64910)
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = True
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Text = "Model No: " & gbytMcuFlash(64910)
                    End If
                End If

                ' Writes only the temporary data range; a failed write falls through to L0.
                bResult = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)

                If bResult Then
                    frmSoftAppUpdate.lblSoftAppUpdate_0.Text = "Upgrade Successful!"
                    ' Re-reads the version to refresh what is shown; the result of this read does
                    ' not change the True return.
                    bResult = RdIapAppIdShowVer(3)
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

        ' Drops TopMost so the message box is not hidden behind the form, then restores it.
        frmSoftAppUpdate.TopMost = False
        MsgBox("Upgrade Fail! 240808_091001", MsgBoxStyle.Critical, mstrSoftFace(70))
        frmSoftAppUpdate.TopMost = True

        frmSoftAppUpdate.btnSoftAppUpdate_0.Enabled = True
        frmSoftAppUpdate.btnSoftAppUpdate_1.Enabled = True

        Return False

' Reached on any run-time error above. The message starts with strSoftAppStamp, which is set only
' after a downloaded file has been found for copying.
L1:
        frmSoftAppUpdate.TopMost = False
        MsgBox(strSoftAppStamp & " 出现错误! 升级失败!240808_085701", MsgBoxStyle.Critical, mstrSoftFace(70))
        frmSoftAppUpdate.TopMost = True
        Return False

    End Function

    ''' <summary>
    ''' Builds P48 upgrade files from Blank_ images found in folders under a fixed root whose names
    ''' start with a fixed prefix. Each accepted image is copied to the upgrade folder, then
    ''' encrypted and written under a SOFT_ name to the upload folder and again over that copy. Uses
    ''' gbytMcuFlashTmp as its working buffer. Returns True unless a run-time error occurs, even
    ''' when the root is missing.
    ''' </summary>
    Public Function PrepareL48Files() As Boolean
        On Error GoTo L0

        Dim bResult As Boolean

        Dim iMatchCount As Integer

        iMatchCount = 0
        ' Marks the P48 sort for ApplyStoredL48Image, which acts only on this value.
        gstrMcuSort = "Unknow"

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
                ' Only files of exactly this size are considered.
                Dim targetSize As Long = 4461568
                ' 修改正则表达式以确保文件名中的数字是3个
                Dim pattern As String = "^Blank_(\d{3})\.la\1$"
                For Each filePath As String In System.IO.Directory.GetFiles(folder)
                    Dim fileInfo As New System.IO.FileInfo(filePath)
                    If fileInfo.Length = targetSize Then
                        ' The regex back-reference requires the extension digits to repeat the
                        ' name's digits: Blank_006.la006 matches, Blank_006.la007 does not. Regex
                        ' matching is case-sensitive; Option Compare Text does not affect it.
                        If System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(filePath), pattern).Success Then

                            ' FetchFileDecChkDec fills gbytMcuFlashTmp, and the version and id
                            ' bytes below are read from it.
                            bResult = FetchFileDecChkDec(fileInfo.FullName)
                            If bResult = True Then
                                Dim strAppVer As String
                                Dim strAppDate As String
                                Dim strAppVerDir As String
                                Dim strAppVerFile As String

                                strAppDate = HexFormat(gbytMcuFlashTmp(giAPP_ID_ADDR_START + 0 + 1)) & HexFormat(gbytMcuFlashTmp(giAPP_ID_ADDR_START + 0))
                                strAppVer = FormatString_Left(gbytMcuFlashTmp(giAPP_ID_ADDR_START + 6), "0", 3)

                                'P48_006_0816.la006
                                strAppVerFile = "P48_" & strAppVer & "_" & strAppDate & ".la" & strAppVer

                                Dim strALName As String
                                strALName = fileInfo.FullName

                                strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\PY_4829_040_点阵_0_写频软件转化的执行\APP升级文件\" & strAppVerFile

                                ' If no file of this name exists yet, the candidate is taken at
                                ' once.
                                If System.IO.File.Exists(strAppVerDir) = False Then
                                    bResult = True
                                Else
                                    Dim bSoftAppDownData() As Byte
                                    ' A leading zero does not make a Visual Basic literal octal,
                                    ' so this is 1024 * 128 = 131072 bytes. The candidate image is
                                    ' saved here because the stored one overwrites gbytMcuFlashTmp
                                    ' next.
                                    ReDim bSoftAppDownData(0 To 01024 * 128 - 1)
                                    Array.Copy(gbytMcuFlashTmp, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    Dim bSoftAppAllFileData() As Byte
                                    bSoftAppAllFileData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strAppVerDir), NativeCrypto.EncStringP48)
                                    SoftAppDecEncCode(False, bSoftAppAllFileData, 0, bSoftAppAllFileData.Count)
                                    If bSoftAppAllFileData.Count <> 131072 Then
                                        bResult = False
                                    Else
                                        Array.Copy(bSoftAppAllFileData, 0, gbytMcuFlashTmp, 0, bSoftAppAllFileData.Count)
                                        ' The stored file counts only if it decodes to 131072
                                        ' bytes and its byte five above giAPP_ID_ADDR_START is
                                        ' 226; otherwise the candidate is skipped.
                                        If gbytMcuFlashTmp(giAPP_ID_ADDR_START + 5) = 226 Then
                                            bResult = True
                                        Else
                                            bResult = False
                                        End If
                                    End If

                                    If bResult = True Then
                                        ' Passes the candidate's bytes at +3, +4 and -1 first and
                                        ' the stored file's second. When IsNewerVersion returns
                                        ' True, the saved candidate is put back into
                                        ' gbytMcuFlashTmp for encoding; otherwise the candidate is
                                        ' skipped.
                                        If IsNewerVersion(bSoftAppDownData(giAPP_ID_ADDR_START + 3), bSoftAppDownData(giAPP_ID_ADDR_START + 4), bSoftAppDownData(giAPP_ID_ADDR_START - 1), gbytMcuFlashTmp(giAPP_ID_ADDR_START + 3), gbytMcuFlashTmp(giAPP_ID_ADDR_START + 4), gbytMcuFlashTmp(giAPP_ID_ADDR_START - 1)) = True Then
                                            Array.Copy(bSoftAppDownData, 0, gbytMcuFlashTmp, 0, bSoftAppDownData.Count)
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

                                    ' Copies the raw file first and counts it; the encrypted bytes
                                    ' below then replace this copy.
                                    System.IO.File.Copy(strALName, strAppVerDir, True)
                                    iMatchCount = iMatchCount + 1
                                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "L48文件数: " & iMatchCount
                                    DelayNms(10, 1)

                                    'SOFT_P48_006_0816.la006
                                    Dim strSoftAppVerFile1 As String
                                    strSoftAppVerFile1 = "SOFT_" & strAppVerFile


                                    Dim bSoftAppDownData() As Byte
                                    ReDim bSoftAppDownData(0 To 01024 * 128 - 1)
                                    Array.Copy(gbytMcuFlashTmp, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    ' Codes first and encrypts second, the reverse of the
                                    ' decrypt-then-decode order used when these files are loaded.
                                    SoftAppDecEncCode(True, bSoftAppDownData, 0, bSoftAppDownData.Count)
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

                                    ' Writes the same encrypted bytes under the P48 name, matching
                                    ' what RunUpgrade and this method decrypt when reading that
                                    ' folder.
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
        MsgBox("240831-215201", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    ''' <summary>
    ''' Copies L24 images from matching production folders into the L24 upgrade folder, under a name
    ''' built from each image's version and id. An existing file is kept unless the candidate is
    ''' judged newer. Works through gbytMcuFlash and returns True unless a run-time error occurs.
    ''' </summary>
    Public Function PrepareL24Files() As Boolean
        On Error GoTo L0

        Dim bResult As Boolean

        Dim iMatchCount As Integer

        iMatchCount = 0
        ' Sets the global sort to L24 for the DpmrReadFileOp calls below.
        gstrMcuSort = "LYCG003"

        Dim strPath As String
        strPath = "D:\Item\生产文件\自动生成文件_JALNOVEX"

        If System.IO.Directory.Exists(strPath) Then

            frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "正在处理, 请稍候..."

            Dim subdirectories() As String = System.IO.Directory.GetDirectories(strPath)
            Dim matchingFolders As New List(Of String)()

            For Each subdirectory As String In subdirectories
                Dim folderName As String = System.IO.Path.GetFileName(subdirectory)
                ' The folder name must be longer than 39 characters and have "_ID" at positions 7
                ' to 9 and 27 to 29 (1-based). Under Option Compare Text, "_id" also matches.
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
                    ' Tries only files of exactly 1049600 bytes whose name ends in .la100, checked
                    ' case-sensitively.
                    If fileInfo.Length = targetSize Then
                        If System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(filePath), pattern).Success Then
                            bResult = DpmrReadFileOp(fileInfo.FullName, False)
                            If bResult = True Then

                                Dim strAppVer As String
                                Dim strAppDate As String
                                Dim strAppVerDir As String
                                Dim strAppVerFile As String

                                strAppDate = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 0 + 1)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 0))
                                strAppVer = FormatString_Left(gbytMcuFlash(giAPP_ID_ADDR_START + 6), "0", 3)

                                'L24_006_0816.la006
                                strAppVerFile = "L24_" & strAppVer & "_" & strAppDate & ".la" & strAppVer

                                Dim strALName As String
                                strALName = fileInfo.FullName

                                strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\JALNOVEX00A写频软件转化的执行\JALNOVEX_APP升级文件\" & strAppVerFile

                                If System.IO.File.Exists(strAppVerDir) = False Then
                                    bResult = True
                                Else
                                    Dim bSoftAppDownData() As Byte
                                    ' Saves the candidate, sized to the save buffer's length,
                                    ' before DpmrReadFileOp loads the stored file into
                                    ' gbytMcuFlash.
                                    ReDim bSoftAppDownData(0 To gbytJalnovexSaveBuf.Count - 1)
                                    Array.Copy(gbytMcuFlash, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    bResult = DpmrReadFileOp(strAppVerDir, False)
                                    If bResult = True Then
                                        ' Compares the candidate's bytes at +3, +4 and -4 with the
                                        ' stored file's. Only a True result replaces the stored
                                        ' file, and a failed read of the stored file also keeps
                                        ' it.
                                        If IsNewerVersion(bSoftAppDownData(giAPP_ID_ADDR_START + 3), bSoftAppDownData(giAPP_ID_ADDR_START + 4), bSoftAppDownData(giAPP_ID_ADDR_START - 4), gbytMcuFlash(giAPP_ID_ADDR_START + 3), gbytMcuFlash(giAPP_ID_ADDR_START + 4), gbytMcuFlash(giAPP_ID_ADDR_START - 4)) = True Then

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
                                    DelayNms(10, 1)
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
        MsgBox("2024/10/9 11:54:33", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False

    End Function
    ''' <summary>
    ''' For the P48 sort, downloads the encrypted image for the radio's version and id, decodes it
    ''' and compares it with the single local model file of the same version and id. The downloaded
    ''' bytes are loaded into both flash buffers, saved and shown only when IsNewerVersion accepts
    ''' them. Any other sort returns True without doing anything, and every failed check returns
    ''' False.
    ''' </summary>
    Public Function ApplyStoredL48Image() As Boolean
        On Error GoTo L0

        If gstrMcuSort = "Unknow" Then

            Dim strSoftAppFile As String
            strSoftAppFile = System.Windows.Forms.Application.StartupPath & "\Soft_Update_V10_SOLDEMEX_240909_48.exe"
            ' Only checks that the file is present; it is not run here.
            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False

            Dim strSoftAppV As String
            Dim strSoftAppFile1Name As String

            strSoftAppV = FormatString_Left(gbytRdAppIdVer(6), "0", 3)
            strSoftAppFile1Name = "SOFT_P48_" & strSoftAppV & "_" & (HexFormat(gbytRdAppIdVer(1)) & HexFormat(gbytRdAppIdVer(0))) & ".la" & strSoftAppV

            If DownloadP48Params(strSoftAppFile1Name, 2000) = False Then Return False
            strSoftAppFile = "C:\RadioSoft\20240909\48\" & strSoftAppFile1Name

            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False

            Dim bSoftAppData() As Byte
            bSoftAppData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strSoftAppFile), NativeCrypto.EncStringP48)

            SoftAppDecEncCode(False, bSoftAppData, 0, bSoftAppData.Count)

            If bSoftAppData.Count <> 131072 Then Return False

            Dim strSoftFileFileName As String
            Dim arrfilePaths() As String

            strSoftFileFileName = "C:\RadioSoft\48164000\Model\" & strSoftAppV & "\" & (HexFormat(gbytRdAppIdVer(1)) & HexFormat(gbytRdAppIdVer(0))) & "\"
            ' Requires exactly one matching file; a missing folder raises an error and returns
            ' False through L0.
            arrfilePaths = System.IO.Directory.GetFiles(strSoftFileFileName, "*.la" & strSoftAppV)
            If arrfilePaths.Count <> 1 Then Return False
            If FetchFileDecChkDec(arrfilePaths(0)) = False Then Return False

            ' Compares the downloaded image's bytes at +3, +4 and -1 with the local file's bytes,
            ' which FetchFileDecChkDec left in gbytMcuFlashTmp.
            If IsNewerVersion(bSoftAppData(giAPP_ID_ADDR_START + 3), bSoftAppData(giAPP_ID_ADDR_START + 4), bSoftAppData(giAPP_ID_ADDR_START - 1), gbytMcuFlashTmp(giAPP_ID_ADDR_START + 3), gbytMcuFlashTmp(giAPP_ID_ADDR_START + 4), gbytMcuFlashTmp(giAPP_ID_ADDR_START - 1)) = False Then Return False

            ' Puts the image into both buffers before FetchModelVer_Extern, NewSoftSave and
            ' ShowSoftVer run.
            Array.Copy(bSoftAppData, 0, gbytMcuFlashTmp, 0, bSoftAppData.Count)
            Array.Copy(bSoftAppData, 0, gbytMcuFlash, 0, bSoftAppData.Count)
            FetchModelVer_Extern()
            NewSoftSave()


            ShowSoftVer()
        End If
        Return True
L0:
        Return False

    End Function

    ''' <summary>
    ''' For the L24 sort, downloads the latest files for the id in gbytMcuFlash once per session. It
    ''' returns False when the id is already in ProcessedL24Names or the download fails. Any other
    ''' sort returns True.
    ''' </summary>
    Public Function RegisterL24Image() As Boolean
        On Error GoTo L0

        Dim i As Integer
        If gstrMcuSort = "LYCG003" Then

            Dim strSoftAppFile As String
            Dim strSoftAppV As String

            strSoftAppFile = System.Windows.Forms.Application.StartupPath & "\Soft_Update_V10_SOLDEMEX_111_222.exe"

            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False
            ' Takes the id from the two bytes at giAPP_ID_ADDR_START, high byte first, the same
            ' form RunUpgrade uses.
            strSoftAppV = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 1)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 0))
            For i = 0 To ProcessedL24Names.Count - 1
                If strSoftAppV = ProcessedL24Names(i) Then Return False
            Next

            ' Records the id before the download, so a failed download is not retried.
            For i = 0 To ProcessedL24Names.Count - 1
                If ProcessedL24Names(i) = "" Then
                    ProcessedL24Names(i) = strSoftAppV
                    Exit For
                End If
            Next

            If DownloadLatestParams(False, strSoftAppV, False) = False Then Return False
        End If
        Return True
L0:
        Return False

    End Function


    ''' <summary>
    ''' The program's byte coder, for the radio frames (ComDecEncCode) and the update file: True codes
    ''' iCnt bytes of arrbytBuf from iStart, False undoes it. The byte at iStart is the seed and is not
    ''' changed; the keys depend only on the seed and the position, never on the data, so the same
    ''' count restores the bytes. The coding the update file's callers name (ByteCodec.Transform) is
    ''' declared nowhere; taking this coder for it is an assumption.
    ''' </summary>
    Public Function SoftAppDecEncCode(ByVal bDecEnc As Boolean, ByVal arrbytBuf() As Byte, ByVal iStart As Integer, ByVal iCnt As Integer) As Boolean

        Dim byKey1 As Byte = 150
        Dim byKey2 As Byte = 115
        Dim byKey3 As Byte = 105
        Dim bySeq As Byte
        Dim i As Integer
        Dim byt As Byte
        Dim bCarry As Boolean

        ' A count of zero or less leaves the buffer untouched, and a count of one only reads the
        ' seed. Indices iStart through iStart + iCnt - 1 must lie within the array.
        If iCnt < 1 Then Return True
        bySeq = arrbytBuf(iStart)

        ' The array is passed ByVal but is still the caller's array, so callers see the bytes
        ' changed in place. They ignore the return value.
        For i = iStart + 1 To iStart + iCnt - 1
            byt = arrbytBuf(i)
            If Not bDecEnc Then
                ' XOR order does not matter, so both branches XOR each byte with the same four
                ' values. Either value of bDecEnc therefore gives the same result, and a second
                ' call with the same seed and count restores the bytes.
                byt = byt Xor bySeq
                byt = byt Xor byKey2
                byt = byt Xor byKey3
                arrbytBuf(i) = byt Xor byKey1
            Else
                byt = byt Xor byKey1
                byt = byt Xor byKey3
                byt = byt Xor byKey2
                arrbytBuf(i) = byt Xor bySeq
            End If

            ' The counter wraps because the sum is an Integer: 255 + 1 becomes 256, and Mod 256
            ' makes it 0 before it is stored back in the Byte.
            bySeq = (bySeq + 1) Mod 256

            ' This and the later shift turn byKey2 right by one bit and byKey1 left by one bit,
            ' wrapping the lost bit around.
            If (byKey2 And 1) <> 0 Then
                bCarry = True
            Else
                bCarry = False
            End If
            ' A shift on a Byte keeps only eight bits, so the bit pushed out is lost and the Or
            ' puts it back. For example, 0x81 turns right into 0xC0.
            byKey2 = byKey2 >> 1
            If bCarry Then
                byKey2 = byKey2 Or 128
            End If
            ' Each key then mixes in the new counter or another key. All of this is Integer
            ' arithmetic reduced Mod 256, so the Byte never overflows.
            byKey2 = (CInt(byKey2) + bySeq) Mod 256
            byKey3 = (CInt(byKey3) + byKey2) Mod 256

            If (byKey1 And 128) <> 0 Then
                bCarry = True
            Else
                bCarry = False
            End If
            ' Turns left the same way: 0x81 becomes 0x03.
            byKey1 = byKey1 << 1
            If bCarry Then
                byKey1 = byKey1 Or 1
            End If
            byKey1 = (CInt(byKey1) + byKey3) Mod 256
        Next i

        ' Always returns True, so callers learn nothing from the result.
        Return True
    End Function

End Module
