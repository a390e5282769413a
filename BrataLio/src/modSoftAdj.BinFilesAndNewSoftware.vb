' Moves the radio's flash image, held in gbytMcuFlash, between memory, disk and the forms. Whole
' images are saved and opened through DpmrSaveFileOp and DpmrReadFileOp, and a 4 MiB block
' starting at giADDR_FIR_TEMP_FLAG goes to and from its own bin file. Glyph and parameter tables
' are read from fixed files, with a rolling three-table key taken off each glyph byte. Archiving
' runs as a chain: FetchModelVerSoft loads each stored file into gbytMcuFlashTmp through
' FetchFileDecChkDec, copies it into gbytMcuFlash and calls NewSoftSave, which compares it with
' what FetchMainVerNewSoft finds in the per-model folder and keeps only the newer image there.
' FetchMainVerNewSoft must run before NewSoftFlash_CopyTo_McuFlash, because only it fills
' gbytNewSoftFlash and sets gbSoftHaveNewVer. Every GetDirSuffixFileName call refills the shared
' gstrDirSuffixFileName, so a loop over that list that calls other functions works on a copy.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports NationalInstruments.NI4882
Partial Module modSoftAdj



    ''' <summary>
    ''' Writes the whole of gbytMcuFlash to a file picked in a save dialog and shows its path on
    ''' both forms; True is returned whether or not a file was chosen.
    ''' </summary>
    Public Function SaveEncryptBinFile() As Boolean

        Dim blnSaveFileObject As New SaveFileDialog  '创建对象
        Dim strFileNames() As String

        blnSaveFileObject.Filter = gstrAdjFilterFile
        blnSaveFileObject.FilterIndex = 1
        blnSaveFileObject.InitialDirectory = IO.Path.GetDirectoryName(gstrSct3258DpmrFiledir)

        If (blnSaveFileObject.ShowDialog = DialogResult.OK) Then

            strFileNames = blnSaveFileObject.FileNames 't选择到的文件名
            ' Keeps only the first chosen name; gstrSaveFileAddr(0) becomes the path that later
            ' dialogs and labels use.
            ReDim Preserve strFileNames(0)
            gstrSaveFileAddr(0) = strFileNames(0)

            DpmrSaveFileOp(gbytMcuFlash, gstrSaveFileAddr(0))

            gstrStatusFilePath = gstrSaveFileAddr(0) + "    "
            frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) + gstrSaveFileAddr(0) + "    "
            frmAdjMode.lblAdjMode_8.Text = gstrSaveFileAddr(0)

        End If
        SaveEncryptBinFile = True
    End Function

    ''' <summary>
    ''' Returns the chosen path only when DpmrReadFileOp loads it; a cancelled dialog or a failed
    ''' read returns "" and leaves the labels as they were, though after a failed read
    ''' gstrSaveFileAddr(0) already holds the new path.
    ''' </summary>
    Public Function OpenEncryptBinFile(ByVal strFilter As String) As String

        Dim blnOpenFileObject As New OpenFileDialog   '创建对象
        Dim strFileNames() As String
        OpenEncryptBinFile = ""

        blnOpenFileObject.Filter = strFilter
        blnOpenFileObject.FilterIndex = 1
        blnOpenFileObject.InitialDirectory = IO.Path.GetDirectoryName(gstrSct3258DpmrFiledir)
        blnOpenFileObject.Multiselect = False
        blnOpenFileObject.ReadOnlyChecked = False
        blnOpenFileObject.ShowReadOnly = False

        If (blnOpenFileObject.ShowDialog = DialogResult.OK) Then

            strFileNames = blnOpenFileObject.FileNames 't选择到的文件名
            ReDim Preserve strFileNames(0)
            gstrSaveFileAddr(0) = strFileNames(0)

            If (DpmrReadFileOp(gstrSaveFileAddr(0), False) = True) Then

                OpenEncryptBinFile = strFileNames(0)

                ' Labels and the version list are refreshed only on this success path, after the
                ' new image is in memory.
                gstrStatusFilePath = gstrSaveFileAddr(0) + "    "
                frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) + gstrSaveFileAddr(0) + "    "
                frmAdjMode.lblAdjMode_8.Text = gstrSaveFileAddr(0)

                ''''取出短款列表
                ShowSoftVer()

            Else
                OpenEncryptBinFile = ""
            End If
        End If

    End Function

    ''' <summary>
    ''' Saves 4 MiB (&amp;H400000 bytes, indices 0 to &amp;H3FFFFF) of gbytMcuFlash, starting at
    ''' giADDR_FIR_TEMP_FLAG, to a bin file; when gstrMcuSort is "01A" or "LYCG003" nothing is shown
    ''' or written, yet True is still returned.
    ''' </summary>
    Public Function SaveSpiDatToBinFile() As Boolean

        Dim blnSaveFileObject As New SaveFileDialog  '创建对象
        Dim strFileNames() As String

        Dim i As Integer
        Dim bytRdFlashData() As Byte
        ' The buffer holds exactly one block, so image byte giADDR_FIR_TEMP_FLAG + n lands at file
        ' offset n.
        ReDim bytRdFlashData(&H3FFFFF)

        If (gstrMcuSort <> "01A") AndAlso (gstrMcuSort <> "LYCG003") Then

            blnSaveFileObject.Filter = "W25Q32 Dat(*.Bin)|*.Bin"
            blnSaveFileObject.FilterIndex = 1
            blnSaveFileObject.InitialDirectory = IO.Path.GetDirectoryName(gstrSct3258DpmrFiledir)

            If (blnSaveFileObject.ShowDialog = DialogResult.OK) Then

                strFileNames = blnSaveFileObject.FileNames 't选择到的文件名
                ReDim Preserve strFileNames(0)
                gstrSaveFileAddr(0) = strFileNames(0)

                For i = 0 To &H3FFFFF

                    bytRdFlashData(i) = gbytMcuFlash(giADDR_FIR_TEMP_FLAG + i)
                Next i

                ' Passing False for append means an existing file is replaced, not extended.
                My.Computer.FileSystem.WriteAllBytes(gstrSaveFileAddr(0), bytRdFlashData, False)

            End If
        End If
        SaveSpiDatToBinFile = True
    End Function

    ''' <summary>
    ''' Does the reverse of SaveSpiDatToBinFile: a chosen bin file is copied into the same 4 MiB
    ''' block at giADDR_FIR_TEMP_FLAG. The dialog opens in the folder of the last chosen path.
    ''' </summary>
    Public Function OpenBinFileToSpiDatBuf() As Boolean

        Dim blnOpenFileObject As New OpenFileDialog   '创建对象
        Dim strFileNames() As String
        Dim i As Integer
        Dim strFileDir As String
        Dim bytRdFlashData() As Byte

        ReDim bytRdFlashData(&H3FFFFF)

        If (gstrMcuSort <> "01A") AndAlso (gstrMcuSort <> "LYCG003") Then

            strFileDir = ""

            blnOpenFileObject.Filter = "W25Q32 Dat(*.Bin)|*.Bin"
            blnOpenFileObject.FilterIndex = 1
            blnOpenFileObject.InitialDirectory = IO.Path.GetDirectoryName(gstrSaveFileAddr(0))
            blnOpenFileObject.Multiselect = False
            blnOpenFileObject.ReadOnlyChecked = False
            blnOpenFileObject.ShowReadOnly = False

            If (blnOpenFileObject.ShowDialog = DialogResult.OK) Then

                strFileNames = blnOpenFileObject.FileNames
                ReDim Preserve strFileNames(0)
                gstrSaveFileAddr(0) = strFileNames(0)

                ' strFileDir stays "" when the dialog is cancelled, and the test below uses that
                ' to skip the load.
                strFileDir = strFileNames(0)
            End If

            If ((strFileDir <> "") And (IO.File.Exists(strFileDir) = True)) Then

                ' ReadAllBytes replaces the pre-sized array, so it is sized back to &H400000 bytes
                ' for the copy loop. A shorter file is padded with zeros.
                bytRdFlashData = My.Computer.FileSystem.ReadAllBytes(strFileDir)
                ReDim Preserve bytRdFlashData(&H3FFFFF)

                ' The whole block is rewritten even for a short file, so old image data past the
                ' file's end does not survive.
                For i = 0 To &H3FFFFF

                    gbytMcuFlash(giADDR_FIR_TEMP_FLAG + i) = bytRdFlashData(i)
                Next i

            End If
        End If

        OpenBinFileToSpiDatBuf = True
    End Function


    ''' <summary>
    ''' Loads glyph data and a parameter block from two fixed table files into gbytMcuFlash and
    ''' reports success in a message box; as in the other block functions, nothing happens for "01A"
    ''' and "LYCG003".
    ''' </summary>
    Public Function FetchCfgZmData() As Boolean

        Dim strFileDir As String
        Dim iCycNum As Integer
        Dim i As Integer
        Dim bytCfgZm() As Byte
        Dim bytCfgSrc() As Byte

        ' Both buffers start as zeros, and those zeros are used as they are when the matching file
        ' is missing.
        ReDim bytCfgZm(&HA34BF)
        ReDim bytCfgSrc(MCU_FLASH_CNT - 1)

        If (gstrMcuSort <> "01A") AndAlso (gstrMcuSort <> "LYCG003") Then

            strFileDir = "D:\BK4816\Tbl\HzZm.ZmBin"

            If (IO.File.Exists(strFileDir) = True) Then
                bytCfgZm = My.Computer.FileSystem.ReadAllBytes(strFileDir)
            End If

            iCycNum = 0
            For i = 0 To &HA34BF

                ' Adding &H300 (768) covers the largest possible subtraction of three bytes, 3 x
                ' 255 = 765, so the sum never goes negative before Mod 256; being 3 x 256, it
                ' leaves the result unchanged. Example: byte &H05 with key bytes &HFF, &HFF and
                ' &HFF gives 5 + 768 - 765 = 8.
                gbytMcuFlash(i + giADDR_FIR_ZM_UNICODE) = (bytCfgZm(i) + &H300 - gbytSecretCodeData(iCycNum) - gbytSecretSeqList(iCycNum) - gbytSecretRandom(iCycNum)) Mod 256
                iCycNum = iCycNum + 1
                ' The key index wraps after &HFF, so the three key tables repeat every 256 bytes
                ' and each must hold at least 256 entries.
                If (iCycNum > &HFF) Then

                    iCycNum = 0
                End If
            Next i

            strFileDir = "D:\BK4816\Tbl\Cfg.bin"

            If (IO.File.Exists(strFileDir) = True) Then
                bytCfgSrc = My.Computer.FileSystem.ReadAllBytes(strFileDir)
            End If

            ' Config bytes are copied at the same offsets they have in the file, from
            ' giADDR_FIR_TEMP_FLAG through giADDR_LAST_ASCII_8_16; without the file, zeros from
            ' the MCU_FLASH_CNT-sized buffer are copied instead.
            For i = giADDR_FIR_TEMP_FLAG To giADDR_LAST_ASCII_8_16
                gbytMcuFlash(i) = bytCfgSrc(i)
            Next i

            MsgBox("取出参数和字模数据:" & "成功!", , mstrSoftFace(70))

        End If
        FetchCfgZmData = True
    End Function

    Public Function McuSoftUpdateFetch() As Boolean

        McuSoftUpdateFetch = True
    End Function

    ''''自动依次从文件夹中读取所有软件，包括可升级和不可升级的软件
    ''''目前只支持从最低级别升级到最高级别，暂不可从高到低升级
    Public Function FetchModelVerSoft() As Boolean

        ' Runs every stored software file for this model through NewSoftSave. The image is saved
        ' here and written back at the end, because each candidate file is loaded over
        ' gbytMcuFlash in turn; the copy covers &H440000 bytes, the same span taken from
        ' gbytMcuFlashTmp.
        Dim strFileDir As String
        Dim strSavePath As String
        Dim i, j As Integer

        Dim strFileList() As String
        Dim bytRdFlash() As Byte
        ReDim bytRdFlash(&H440000 - 1)

        On Error GoTo Err

        For i = 0 To &H440000 - 1
            bytRdFlash(i) = gbytMcuFlash(i)
        Next i


        ''''将设备的升级版本取出，以删除文件夹中的已有或者不可升级的版本
        For i = 0 To (gbytRdIapIdVer_Extern.Count - 1)
            ' Extern IDs are read from the start address rounded down to a 16-byte boundary, so an
            ' ID start of &H8005 would read from &H8000. NewSoftSave's final compare uses entry 6
            ' of the app copy.
            gbytRdIapIdVer_Extern(i) = gbytMcuFlash(i + (giIAP_ID_ADDR_START And &HFFFFFFF0))
        Next i

        For i = 0 To (gbytRdAppIdVer_Extern.Count - 1)
            gbytRdAppIdVer_Extern(i) = gbytMcuFlash(i + (giAPP_ID_ADDR_START And &HFFFFFFF0))
        Next i

        ' Candidate files are those in the Data folder under the program folder whose suffix is
        ' ".la" plus the model number, for example ".la12" for model 12.
        strSavePath = Application.StartupPath & "\Data\"
        GetDirSuffixFileName(strSavePath, ".la" & gi_RADIO_MODEL)

        If (gstrDirSuffixFileName.Count >= 1) Then

            ' The names are copied out because NewSoftSave and FetchMainVerNewSoft call
            ' GetDirSuffixFileName, which refills gstrDirSuffixFileName while this loop is still
            ' running.
            ReDim strFileList(gstrDirSuffixFileName.Count - 1)

            For i = 0 To strFileList.Count - 1

                strFileList(i) = gstrDirSuffixFileName(i)
            Next i

            For i = 0 To strFileList.Count - 1

                If (strFileList(i) = Nothing) Then
                    Continue For
                End If

                strFileDir = strSavePath + strFileList(i)

                ' Files that are missing or fail FetchFileDecChkDec are skipped; a passing file
                ' leaves its decoded image in gbytMcuFlashTmp, which the next loop copies in
                ' before the save.
                If ((IO.File.Exists(strFileDir) = False) OrElse (FetchFileDecChkDec(strFileDir) = False)) Then
                    Continue For
                End If

                For j = 0 To &H440000 - 1
                    gbytMcuFlash(j) = gbytMcuFlashTmp(j)
                Next j

                ''''保存到新文件夹
                NewSoftSave()

            Next i
        End If

        For i = 0 To &H440000 - 1
            gbytMcuFlash(i) = bytRdFlash(i)
        Next i

        FetchModelVerSoft = True
        Exit Function
Err:
        ShowErr("modSoftAdj->FetchModelVerSoft")

        FetchModelVerSoft = False

    End Function

    ''' <summary>
    ''' Saves the image in gbytMcuFlash to the per-model folder when it is newer than the file
    ''' stored there, replacing that file. "01A" hands the job to Modu01AUpdate_FetchSaveSoftNewVer
    ''' and "LYCG003" does nothing, and both count as success. False means a check failed or an
    ''' error occurred; True is also returned when the image is older and nothing is written.
    ''' </summary>
    Public Function NewSoftSave() As Boolean

        Dim strFileDir As String
        Dim strAppBinFile As String
        Dim strRadioModelID_B As String
        Dim i, iRadioModel As Integer
        Dim bytData As Byte
        Dim bytMcuAppIapVerID(4) As Byte
        Dim bytMcuReadAppIapVerID(4) As Byte
        Dim bytDataRead(8) As Byte
        Dim blnNewerSoft As Boolean
        Dim strPcAppIapVerId As String
        Dim strSubDir1 As String
        Dim strSubDir2 As String

        On Error GoTo Err

        If (gstrMcuSort = "01A") Then

            Modu01AUpdate_FetchSaveSoftNewVer()
            NewSoftSave = True
            Exit Function
        End If

        If (gstrMcuSort = "LYCG003") Then

            NewSoftSave = True
            Exit Function
        End If

        ' The model number comes from version byte 4 of the IAP area and must equal
        ' gi_RADIO_MODEL.
        iRadioModel = gbytMcuFlash(giIAP_VER_ADDR_START + 4)

        For i = 0 To 8
            bytDataRead(i) = gbytMcuFlash(i + giAPP_ID_ADDR_START)
        Next i

        ' Both ID bytes need a nonzero high nibble: &H12 passes, &H0A fails.
        If ((bytDataRead(0) And &HF0) = &H0) Then

            NewSoftSave = False
            Exit Function
        End If

        If ((bytDataRead(1) And &HF0) = &H0) Then

            NewSoftSave = False
            Exit Function
        End If

        If (gi_RADIO_MODEL <> iRadioModel) Then

            NewSoftSave = False
            Exit Function
        End If

        ' The IAP and app version bytes go through the same four range tests: byte 0 from &H10 to
        ' &H99, byte 1 with a low nibble of 1 to &HD, byte 2 from 1 to &H1F with bit 5 ignored,
        ' and byte 3 from &H10 to &HF0. Only the app bytes feed the compare and the file name.
        bytData = gbytMcuFlash(giIAP_VER_ADDR_START + 0)
        If (bytData < &H10) Or (bytData > &H99) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuAppIapVerID(0) = bytData

        bytData = gbytMcuFlash(giIAP_VER_ADDR_START + 1)
        If (((bytData) And &HF) > &HD) Or (bytData And &HF) = 0 Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuAppIapVerID(1) = bytData

        bytData = gbytMcuFlash(giIAP_VER_ADDR_START + 2)
        ' Masking with &HDF drops bit 5, so &H25 passes as 5 while &H20 fails as 0.
        If ((bytData And &HDF) = 0) Or ((bytData And &HDF) > &H1F) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuAppIapVerID(2) = bytData

        bytData = gbytMcuFlash(giIAP_VER_ADDR_START + 3)
        If (bytData < &H10) Or (bytData > &HF0) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuAppIapVerID(3) = bytData
        bytMcuAppIapVerID(4) = gbytMcuFlash(giIAP_VER_ADDR_START + 4)

        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 0)
        If (bytData < &H10) Or (bytData > &H99) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuReadAppIapVerID(0) = bytData

        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 1)
        If (((bytData) And &HF) > &HD) Or (bytData And &HF) = 0 Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuReadAppIapVerID(1) = bytData

        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 2)
        If ((bytData And &HDF) = 0) Or ((bytData And &HDF) > &H1F) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuReadAppIapVerID(2) = bytData

        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 3)
        If (bytData < &H10) Or (bytData > &HF0) Then

            NewSoftSave = False
            Exit Function
        End If
        bytMcuReadAppIapVerID(3) = bytData
        bytMcuReadAppIapVerID(4) = gbytMcuFlash(giAPP_VER_ADDR_START + 4)


        blnNewerSoft = False

        ' With nothing stored, the image counts as newer at once; otherwise FetchMainVerNewSoft
        ' has filled gbytNewSoftAppIdVer from the stored file.
        If (FetchMainVerNewSoft(gi_RADIO_MODEL, bytDataRead(0), bytDataRead(1)) = True) Then

            blnNewerSoft = True
        Else
            ' Stored values that fail the same ranges are replaced with &H10, &H4A and 1, so the
            ' compare below always works on bytes inside the ranges.
            bytData = gbytNewSoftAppIdVer(2)
            If ((bytData < &H10) Or (bytData > &H99)) Then

                gbytNewSoftAppIdVer(2) = &H10
            End If

            bytData = gbytNewSoftAppIdVer(3)
            If (((bytData) And &HF) > &HD) Or (bytData And &HF) = 0 Then

                gbytNewSoftAppIdVer(3) = &H4A
            End If

            bytData = gbytNewSoftAppIdVer(4)
            If ((bytData And &HDF) = 0) Or ((bytData And &HDF) > 31) Then

                gbytNewSoftAppIdVer(4) = 1
            End If


            ' App version bytes 0, 1 and 2 are compared with stored entries 2, 3 and 4 in that
            ' order, moving on only on a tie; on a full tie, entry 6 of the extern copies decides,
            ' and a zero in the image's entry 6 never counts as newer. Example: image &H23 against
            ' stored &H22 is newer at once, while equal &H23 followed by &H4A against &H4B is
            ' older.
            If ((bytMcuReadAppIapVerID(0)) > (gbytNewSoftAppIdVer(2))) Then

                blnNewerSoft = True
            ElseIf (bytMcuReadAppIapVerID(0) = (gbytNewSoftAppIdVer(2))) Then

                If ((bytMcuReadAppIapVerID(1)) > (gbytNewSoftAppIdVer(3))) Then

                    blnNewerSoft = True
                ElseIf (bytMcuReadAppIapVerID(1) = (gbytNewSoftAppIdVer(3))) Then

                    If ((bytMcuReadAppIapVerID(2)) > (gbytNewSoftAppIdVer(4))) Then

                        blnNewerSoft = True
                    ElseIf (bytMcuReadAppIapVerID(2) = (gbytNewSoftAppIdVer(4))) Then

                        If (((gbytRdAppIdVer_Extern(6) > gbytNewSoftAppIdVer_Extern(6)) And ((gbytRdAppIdVer_Extern(6))) <> &H0)) Then

                            blnNewerSoft = True
                        End If

                    End If
                End If

            End If
        End If

        ' This key must use the same byte order as the folder that FetchMainVerNewSoft searches,
        ' or saved files would never be found.
        strPcAppIapVerId = (HexFormat(bytDataRead(1)) & HexFormat(bytDataRead(0)))

        If (blnNewerSoft = True) Then

            ' The name is built from the app version bytes: byte 0 &H23 gives "V2_3", byte 1 &H4A
            ' gives "_24-10", byte 2 &H05 gives "-5". Next come characters 1 to 3, "_" and
            ' characters 5 to 6 of the CompileTimeToHourMinute text for extern entry 6, then ".la"
            ' and the model number.
            strFileDir = "V" & (bytMcuReadAppIapVerID(0) \ &H10) & "_" & (bytMcuReadAppIapVerID(0) And &HF)
            ' Values above 32 lose bit 5 for the name only, so &H25 (37) becomes 5; the compare
            ' above already used the raw byte.
            If (bytMcuReadAppIapVerID(2) > 32) Then
                bytMcuReadAppIapVerID(2) = bytMcuReadAppIapVerID(2) - 32

            End If
            strSubDir2 = CompileTimeToHourMinute(gbytRdAppIdVer_Extern(6))
            strFileDir = strFileDir & "_" & (bytMcuReadAppIapVerID(1) \ &H10 + 20) & "-" & (bytMcuReadAppIapVerID(1) And &HF) & "-" & bytMcuReadAppIapVerID(2) & (Mid$(strSubDir2, 1, 3)) & "_" & (Mid$(strSubDir2, 5, 2))

            strFileDir = strFileDir & ".la" & iRadioModel
            strRadioModelID_B = iRadioModel
            strAppBinFile = strPcAppIapVerId

            strSubDir1 = "C:\RadioSoft\48164000\Model\" & strRadioModelID_B & "\" & strAppBinFile & "\"
            If (IO.Directory.Exists(strSubDir1) = False) Then

                My.Computer.FileSystem.CreateDirectory(strSubDir1)
            End If

            ' Every file with this model's suffix in the folder is deleted before the save, so the
            ' folder ends up holding only the file written next.
            GetDirSuffixFileName(strSubDir1, ".la" & iRadioModel)
            If (gstrDirSuffixFileName.Count >= 1) Then
                For i = 0 To gstrDirSuffixFileName.Count - 1

                    If (gstrDirSuffixFileName(i) = Nothing) Then
                        Continue For
                    End If

                    IO.File.Delete(strSubDir1 + gstrDirSuffixFileName(i))

                Next i

            End If

            DpmrSaveFileOp(gbytMcuFlash, strSubDir1 & strFileDir)

        End If

        NewSoftSave = True

        Exit Function
Err:
        ShowErr("modSoftAdj->NewSoftSave")

        NewSoftSave = False
    End Function

    ''' <summary>
    ''' Restores the soft-adjust form's combo boxes and text boxes from the "SoftAdj" INI section,
    ''' with ProgramOptMask_Inc and ProgramOptMask_Dec called as a pair around the updates.
    ''' </summary>
    Public Function SoftAdjFetchConfig() As Boolean

        Dim strValue As String

        ProgramOptMask_Inc()

        strValue = ReadIni("SoftAdj", "ArraySort")
        ' Only numeric values are applied, so an empty or text value leaves the combo box as it
        ' is. CInt rounds half to even, so "2.5" selects index 2 and "1.6" also selects index 2.
        If (IsNumeric(strValue)) Then
            frmSoftAdj.cboSoftAdj_0.SelectedIndex = CInt(strValue)
            ' Only the array-sort choice is also kept in giArraySortSel.
            giArraySortSel = CInt(strValue)
        End If

        strValue = ReadIni("SoftAdj", "PwmNo")
        If (IsNumeric(strValue)) Then

            frmSoftAdj.cboSoftAdj_1.SelectedIndex = CInt(strValue)

        End If

        strValue = ReadIni("SoftAdj", "PwmDat")
        If (IsNumeric(strValue)) Then

            frmSoftAdj.cboSoftAdj_2.SelectedIndex = CInt(strValue)

        End If

        strValue = ReadIni("SoftAdj", "DaNo")
        If (IsNumeric(strValue)) Then

            frmSoftAdj.cboSoftAdj_3.SelectedIndex = CInt(strValue)

        End If

        strValue = ReadIni("SoftAdj", "DaDat")
        If (IsNumeric(strValue)) Then

            frmSoftAdj.cboSoftAdj_4.SelectedIndex = CInt(strValue)

        End If

        strValue = ReadIni("SoftAdj", "AddrShowCnt")
        If (IsNumeric(strValue)) Then

            frmSoftAdj.cboSoftAdj_7.SelectedIndex = CInt(strValue)

        Else
            ' AddrShowCnt is the only combo box that is reset to index 0 when its value is not
            ' numeric.
            frmSoftAdj.cboSoftAdj_7.SelectedIndex = 0
        End If

        ' Text boxes take the INI value exactly as read, with no check.
        frmSoftAdj.txtSoftAdj_0.Text = ReadIni("SoftAdj", "Text_0")

        frmSoftAdj.txtSoftAdj_1.Text = ReadIni("SoftAdj", "Text_1")

        frmSoftAdj.txtSoftAdj_2.Text = ReadIni("SoftAdj", "Text_2")

        frmSoftAdj.txtSoftAdj_3.Text = ReadIni("SoftAdj", "Text_3")

        frmSoftAdj.txtSoftAdj_4.Text = ReadIni("SoftAdj", "Text_4")

        frmSoftAdj.txtSoftAdj_5.Text = ReadIni("SoftAdj", "Text_5")

        frmSoftAdj.txtSoftAdj_6.Text = ReadIni("SoftAdj", "Text_6")

        frmSoftAdj.txtSoftAdj_7.Text = ReadIni("SoftAdj", "Text_7")

        frmSoftAdj.txtSoftAdj_8.Text = ReadIni("SoftAdj", "Text_8")

        frmSoftAdj.txtSoftAdj_9.Text = ReadIni("SoftAdj", "Text_9")

        frmSoftAdj.txtSoftAdj_10.Text = ReadIni("SoftAdj", "Text_10")

        frmSoftAdj.txtSoftAdj_17.Text = ReadIni("SoftAdj", "Text_17")

        frmSoftAdj.txtSoftAdj_18.Text = ReadIni("SoftAdj", "Text_18")

        frmSoftAdj.txtSoftAdj_19.Text = ReadIni("SoftAdj", "Text_19")

        frmSoftAdj.txtSoftAdj_20.Text = ReadIni("SoftAdj", "Text_20")

        frmSoftAdj.txtSoftAdj_26.Text = ReadIni("SoftAdj", "Text_26")

        frmSoftAdj.txtSoftAdj_27.Text = ReadIni("SoftAdj", "Text_27")

        ProgramOptMask_Dec()

        SoftAdjFetchConfig = True
    End Function

    ''' <summary>
    ''' Right-aligns strI in iLen characters by filling on the left with the first character of
    ''' strFill, or keeps only the first iLen characters: ("7", "0", 3) gives "007" and ("12345",
    ''' "0", 3) gives "123".
    ''' </summary>
    Public Function FormatString_Left(ByVal strI As String, ByVal strFill As String, ByVal iLen As Integer) As String

        If (strI.Length < iLen) Then

            FormatString_Left = (StrDup(iLen - strI.Length, strFill) & strI)

        Else
            FormatString_Left = (Mid$(strI, 1, iLen))
        End If

    End Function


    ''' <summary>
    ''' Left-aligns in the same way, filling on the right: ("7", " ", 3) gives "7  ", and longer
    ''' input is cut to its first iLen characters.
    ''' </summary>
    Public Function FormatString_Right(ByVal strI As String, ByVal strFill As String, ByVal iLen As Integer) As String

        If (strI.Length < iLen) Then

            FormatString_Right = (strI & StrDup(iLen - strI.Length, strFill))

        Else
            FormatString_Right = (Mid$(strI, 1, iLen))
        End If

    End Function

    ''' <summary>
    ''' Application area (giAPP_ADDR_START to giAPP_ADDR_END) of the newest stored software that
    ''' FetchMainVerNewSoft found; NewSoftFlash_CopyTo_McuFlash copies it into gbytMcuFlash.
    ''' </summary>
    Public gbytNewSoftFlash() As Byte

    ''''取出保存的最新软件
    ''' <summary>
    ''' Looks for the software that NewSoftSave keeps for this model and app ID, in
    ''' C:\RadioSoft\48164000\Model\iModel\ID1ID0\ (the app ID bytes in hex, byte 1 first). When a
    ''' stored file opens and passes its check, its app ID and version go to gbytNewSoftAppIdVer and
    ''' gbytNewSoftAppIdVer_Extern, its application area to gbytNewSoftFlash, gbSoftHaveNewVer is
    ''' set and False is returned. True means nothing is stored, so the image itself counts as the
    ''' newest software. gbytMcuFlashTmp is overwritten when a file is opened.
    ''' </summary>
    Public Function FetchMainVerNewSoft(ByVal iModel As Integer, ByVal bytId0 As Byte, ByVal bytId1 As Byte) As Boolean
        Dim strSubDir As String
        Dim i As Integer

        On Error GoTo Err

        ' Cleared first, so a failed or empty lookup leaves NewSoftFlash_CopyTo_McuFlash with
        ' nothing to copy.
        gbSoftHaveNewVer = False

        strSubDir = "C:\RadioSoft\48164000\Model\" & iModel & "\" & HexFormat(bytId1) & HexFormat(bytId0) & "\"
        If (IO.Directory.Exists(strSubDir) = False) Then
            Return True
        End If

        ' NewSoftSave keeps only the newest file of the folder, so the first one that opens is used.
        GetDirSuffixFileName(strSubDir, ".la" & iModel)
        For i = 0 To gstrDirSuffixFileName.Count - 1
            If (gstrDirSuffixFileName(i) = Nothing) Then
                Continue For
            End If
            If (FetchFileDecChkDec(strSubDir & gstrDirSuffixFileName(i)) = True) Then
                For j As Integer = 0 To (gbytNewSoftAppIdVer.Count - 1)
                    gbytNewSoftAppIdVer(j) = gbytMcuFlashTmp(giAPP_ID_ADDR_START + j)
                Next
                For j As Integer = 0 To (gbytNewSoftAppIdVer_Extern.Count - 1)
                    gbytNewSoftAppIdVer_Extern(j) = gbytMcuFlashTmp((giAPP_ID_ADDR_START And &HFFFFFFF0) + j)
                Next
                ' The array is sized up to giAPP_ADDR_END so that stored bytes keep their image
                ' addresses; entries below giAPP_ADDR_START stay zero and are not read here.
                ReDim gbytNewSoftFlash(giAPP_ADDR_END)
                For j As Integer = giAPP_ADDR_START To giAPP_ADDR_END
                    gbytNewSoftFlash(j) = gbytMcuFlashTmp(j)
                Next
                gbSoftHaveNewVer = True
                Return False
            End If
        Next

        Return True
Err:
        ShowErr("modSoftAdj->FetchMainVerNewSoft")
        gbSoftHaveNewVer = False
        ' An error counts like an empty folder and returns True, so NewSoftSave treats the image
        ' as newer.
        Return True
    End Function

    ''' <summary>
    ''' Copies the application area of the software found by FetchMainVerNewSoft into gbytMcuFlash.
    ''' Nothing is copied when no software was found.
    ''' </summary>
    Public Function NewSoftFlash_CopyTo_McuFlash() As Boolean
        Dim i As Integer

        If (gbSoftHaveNewVer = False) Then
            Return False
        End If

        ' Only giAPP_ADDR_START to giAPP_ADDR_END are replaced; the rest of the image, including
        ' the IAP area, is kept.
        For i = giAPP_ADDR_START To giAPP_ADDR_END
            gbytMcuFlash(i) = gbytNewSoftFlash(i)
        Next
        ' Shows stored entries 2, 3 and 4, the bytes NewSoftSave compares against.
        HintComProcess("已取出最新软件:" & HexFormat(gbytNewSoftAppIdVer(2)) & "-" & HexFormat(gbytNewSoftAppIdVer(3)) & "-" & HexFormat(gbytNewSoftAppIdVer(4)))

        Return True
    End Function

    ''' <summary>
    ''' Checks the software in gbytMcuFlash before a write, with the rules NewSoftSave uses: both app
    ''' ID bytes need a nonzero high nibble, the version bytes must be valid and the model byte
    ''' (version byte 4) must equal gi_RADIO_MODEL. Returns "" when the image passes, otherwise the
    ''' reason.
    ''' </summary>
    Public Function ChkMcuFlash() As String
        Dim bytData As Byte

        On Error GoTo Err

        ' Checks run in order and the first failure's text is returned, so an image with a bad ID
        ' and a bad version reports only the ID.
        If ((gbytMcuFlash(giAPP_ID_ADDR_START) And &HF0) = &H0) Or ((gbytMcuFlash(giAPP_ID_ADDR_END) And &HF0) = &H0) Then
            Return "FLASH:软件ID无效!"
        End If

        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 0)
        If (bytData < &H10) Or (bytData > &H99) Then
            Return "FLASH:软件版本无效!"
        End If
        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 1)
        If (((bytData) And &HF) > &HD) Or (bytData And &HF) = 0 Then
            Return "FLASH:软件版本无效!"
        End If
        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 2)
        If ((bytData And &HDF) = 0) Or ((bytData And &HDF) > &H1F) Then
            Return "FLASH:软件版本无效!"
        End If
        bytData = gbytMcuFlash(giAPP_VER_ADDR_START + 3)
        If (bytData < &H10) Or (bytData > &HF0) Then
            Return "FLASH:软件版本无效!"
        End If

        ' The model test runs last, after all version bytes have passed.
        If (gbytMcuFlash(giAPP_VER_ADDR_START + 4) <> gi_RADIO_MODEL) Then
            Return "FLASH:软件机型不符!"
        End If

        Return ""
Err:
        ShowErr("modSoftAdj->ChkMcuFlash")
        ' An exception returns a fixed text, never "", so callers still see the image as failing.
        Return "FLASH:软件检查出错!"
    End Function

    ''' <summary>
    ''' Puts the encrypted Chinese character glyphs of D:\BK4816\Tbl\HzZm.ZmBin into the Unicode
    ''' glyph area for the write that follows, with the same key removal as FetchCfgZmData:
    ''' &amp;HA34C0 bytes, 32 per 16x16 glyph of U+4E00 to U+9FA5. Without the file the area keeps
    ''' what the image holds and False is returned.
    ''' </summary>
    Public Function FetchEncryptedDatChsChar() As Boolean
        Dim strFileDir As String
        Dim iCycNum As Integer
        Dim i As Integer
        Dim bytCfgZm() As Byte

        On Error GoTo Err

        strFileDir = "D:\BK4816\Tbl\HzZm.ZmBin"
        If (IO.File.Exists(strFileDir) = False) Then
            HintComProcess("取出汉字字模:文件不存在! " & strFileDir)
            Return False
        End If
        ' A file shorter than &HA34C0 bytes raises an error partway through the loop, after the
        ' first part of the area has been overwritten, and the handler returns False.
        bytCfgZm = My.Computer.FileSystem.ReadAllBytes(strFileDir)

        iCycNum = 0
        For i = 0 To &HA34BF
            ' Uses the same keying as FetchCfgZmData: 768 is added before the three key bytes are
            ' subtracted so the sum stays positive, and the key index restarts at 0 every 256
            ' bytes.
            gbytMcuFlash(i + giADDR_FIR_ZM_UNICODE) = (bytCfgZm(i) + &H300 - gbytSecretCodeData(iCycNum) - gbytSecretSeqList(iCycNum) - gbytSecretRandom(iCycNum)) Mod 256
            iCycNum = iCycNum + 1
            If (iCycNum > &HFF) Then
                iCycNum = 0
            End If
        Next i

        Return True
Err:
        ShowErr("modSoftAdj->FetchEncryptedDatChsChar")
        Return False
    End Function

    ''' <summary>
    ''' Puts the plain 16x16 simplified Chinese glyphs of the font file norlabex.bin in the program
    ''' folder into the Unicode glyph area (giADDR_FIR_ZM_UNICODE to giADDR_LAST_ZM_UNICODE) for the
    ''' write that follows. A file longer than the area is cut; without the file the area keeps what
    ''' the image holds and False is returned.
    ''' </summary>
    Public Function FetchChsZm1616() As Boolean
        Dim strFileDir As String
        Dim i As Integer
        Dim bytZm() As Byte

        On Error GoTo Err

        strFileDir = Application.StartupPath & "\norlabex.bin"
        If (IO.File.Exists(strFileDir) = False) Then
            HintComProcess("取出汉字字模:文件不存在! " & strFileDir)
            Return False
        End If
        bytZm = My.Computer.FileSystem.ReadAllBytes(strFileDir)

        For i = 0 To bytZm.Count - 1
            ' The bound is inclusive, so the last address written is giADDR_LAST_ZM_UNICODE
            ' itself.
            If (giADDR_FIR_ZM_UNICODE + i > giADDR_LAST_ZM_UNICODE) Then
                Exit For
            End If
            gbytMcuFlash(giADDR_FIR_ZM_UNICODE + i) = bytZm(i)
        Next i

        Return True
Err:
        ShowErr("modSoftAdj->FetchChsZm1616")
        Return False
    End Function

    ''' <summary>
    ''' Reloads the 16-byte-aligned IAP and app ID copies from gbytMcuFlash, the same reads
    ''' FetchModelVerSoft does first; each array's own length sets how many bytes are read, and
    ''' entry 6 of the app copy feeds NewSoftSave's last compare.
    ''' </summary>
    Public Function FetchModelVer_Extern() As Boolean
        Dim i As Integer

        On Error GoTo err_FetchModelVer_Extern

        For i = 0 To gbytRdIapIdVer_Extern.Count - 1
            gbytRdIapIdVer_Extern(i) = gbytMcuFlash(i + (giIAP_ID_ADDR_START And &HFFFFFFF0))
        Next i

        For i = 0 To gbytRdAppIdVer_Extern.Count - 1
            gbytRdAppIdVer_Extern(i) = gbytMcuFlash(i + (giAPP_ID_ADDR_START And &HFFFFFFF0))
        Next i

        Return True

err_FetchModelVer_Extern:
        ShowErr("modSoftAdj->FetchModelVer_Extern   2024/9/10 16:51:57")
        Return False
    End Function
End Module
