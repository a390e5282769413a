' Moves the shared flash image between memory and files: encoded .dat saves, Intel HEX loads, raw
' bin exports and imports of whole images or address ranges, and a font and config extraction.
' FlashImage holds addresses below BufferLimit, and ExtraImage is used, at the same absolute
' index, for addresses at or above it. SaveDatFile picks an encoding from
' ChannelParameters.ModelCode, ConfigTextA and a form checkbox. The dialog wrappers call it or
' write raw bytes, then record the chosen path in RadioMain.CurrentFilePaths(0) and in on-screen
' labels. Option Compare Text makes every string equality here case-insensitive, including the
' model-code tests.
Option Compare Text

Imports System.IO

Partial Module SoftAdjModule

    ''' <summary>
    ''' One MiB: the exact LYCG003 image size that selects its keyed format in SaveDatFile, and the
    ''' unit for the SPI chip sizes in SaveFlashImageByChip.
    ''' </summary>
    Public Const MCU_FLASH_CNT_JALNOVEX32F As Integer = 1024 * 1024

    ''' <summary>
    ''' Writes arrbytDatBuf to strFilePath in one of several forms, tested in this order: password
    ''' encryption; the LYCG003 keyed transform; DMR0 scramble-plus-encrypt or authenticated
    ''' encryption, where a Nothing buffer means FlashImage; and otherwise the keyed block
    ''' transform, or raw bytes when chkSoftAdj_22 is ticked. Returns False only when authenticated
    ''' encryption yields Nothing, and no exceptions are caught here.
    ''' </summary>
    Public Function SaveDatFile(ByVal arrbytDatBuf() As Byte, ByVal strFilePath As String) As Boolean
        Dim b_时钟开始 As Boolean
        Dim b_原为隐藏文件 As Boolean
        Dim iFileAttributes As FileAttributes
        Dim l_计数Flash0x1000 As Long

        ' WriteAllBytes with append False opens the file with FileMode.Create, which Windows
        ' refuses on a hidden file. So the Hidden flag is cleared first, and b_原为隐藏文件 records that
        ' it must be set again at the end.
        If System.IO.File.Exists(strFilePath) Then
            iFileAttributes = System.IO.File.GetAttributes(strFilePath)
            If (iFileAttributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                b_原为隐藏文件 = False
            Else
                b_原为隐藏文件 = True
                iFileAttributes = iFileAttributes And (Not FileAttributes.Hidden)
                System.IO.File.SetAttributes(strFilePath, iFileAttributes)
            End If
        Else
            b_原为隐藏文件 = False
        End If

        ' Because this test runs first, the LYCG003 branch below is reached only when ConfigTextA
        ' is empty and the buffer is exactly MCU_FLASH_CNT_JALNOVEX32F bytes. A non-empty
        ' ConfigTextA overrides every model-specific format, and its text then also serves as the
        ' password.
        If ChannelParameters.ConfigTextA <> "" OrElse (ChannelParameters.ModelCode = "LYCG003" AndAlso arrbytDatBuf.Count <> MCU_FLASH_CNT_JALNOVEX32F) Then
            Dim sCpuType As String
            Dim bytDat() As Byte
            If ChannelParameters.ConfigTextA = "" Then
                sCpuType = ByteCodec.GetCpuType()
            Else
                sCpuType = ChannelParameters.ConfigTextA
            End If

            bytDat = NativeCrypto.EncryptWithPassword(arrbytDatBuf, sCpuType)

            My.Computer.FileSystem.WriteAllBytes(strFilePath, bytDat, False)

        ElseIf ChannelParameters.ModelCode = "LYCG003" Then
            Dim i As Integer
            Dim j As Integer
            Dim bytTemp As Byte
            Dim SubKey() As Byte

            ' SubKey holds the 1 MiB encoded image followed by 1024 random key bytes. Blocks K0,
            ' K1 and K2 start at +0, +256 and +512 past the image; the fourth block is filler
            ' whose last four bytes receive the checksum. The whole array, keys included, is
            ' written to the file.
            ReDim SubKey(MCU_FLASH_CNT_JALNOVEX32F + 1024 - 1)

            Dim random As System.Random
            ' The random generator is seeded from the clock, so each save of the same image gives
            ' different keys and a different file. Mod 256 keeps every value in byte range.
            random = New System.Random(CInt(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue))

            For i = 0 To 1024 - 1
                SubKey(MCU_FLASH_CNT_JALNOVEX32F + i) = random.Next(0, giFLASH_PAGE_BYTES) Mod 256
            Next i

            ' Each output byte is ((data + K0[i Mod 256]) Mod 256) Xor (i Mod 256) Xor K1[i Mod
            ' 256] Xor K2[i Mod 256]. Mod binds tighter than +, so each key index stays inside its
            ' own 256-byte block. Example at i = 257: data &H10 with K0[1] = &HF5 gives &H05,
            ' which is then Xored with 1 and with K1[1] and K2[1].
            For i = 0 To (MCU_FLASH_CNT_JALNOVEX32F - 1)
                ' CInt widens the sum to Integer. Adding two Bytes directly would give a Byte and
                ' overflow above 255 before Mod could reduce it.
                bytTemp = (CInt(arrbytDatBuf(i)) + SubKey(MCU_FLASH_CNT_JALNOVEX32F + i Mod 256)) Mod 256
                bytTemp = bytTemp Xor (i Mod 256)
                bytTemp = bytTemp Xor SubKey(MCU_FLASH_CNT_JALNOVEX32F + 256 + i Mod 256)
                bytTemp = bytTemp Xor SubKey(MCU_FLASH_CNT_JALNOVEX32F + 512 + i Mod 256)
                SubKey(i) = bytTemp
            Next i

            ' The sum starts at &H123456 and adds every byte except the last four. It is taken
            ' after encoding, so it covers the encoded image and the key blocks.
            l_计数Flash0x1000 = &H123456

            Dim idx As Integer
            For idx = 0 To SubKey.Count - 1 - 4
                l_计数Flash0x1000 = l_计数Flash0x1000 + SubKey(idx)
            Next idx
            '取低位字节

            SubKey(SubKey.Count - 1 - 3) = l_计数Flash0x1000 \ &H1000000
            ' Together with the line above, this stores the sum big-endian: a sum of &H01234567 is
            ' written as 01, 23, 45, 67 in the last four bytes.
            SubKey(SubKey.Count - 1 - 2) = (l_计数Flash0x1000 \ &H10000) Mod 256
            SubKey(SubKey.Count - 1 - 1) = (l_计数Flash0x1000 Mod &H10000) \ &H100
            SubKey(SubKey.Count - 1 - 0) = l_计数Flash0x1000 Mod &H100

            My.Computer.FileSystem.WriteAllBytes(strFilePath, SubKey, False)

        ElseIf ChannelParameters.ModelCode = "DMR0" Then
            ' Without protocol V2, the DMR0 data is copied, scrambled and then encrypted with
            ' NativeCrypto.EncStringDmr0, and a five-byte trailer is appended.
            If DmrComProtocol.ProtocolV2Enabled = False Then
                Dim temFile() As Byte
                If arrbytDatBuf Is Nothing Then
                    temFile = FlashImage
                Else
                    temFile = arrbytDatBuf
                End If
                Dim DatBuf() As Byte
                ReDim DatBuf(temFile.Count - 1)

                ' Scramble works in place on DatBuf. Because DatBuf is a fresh copy, the caller's
                ' buffer or FlashImage is left unchanged.
                Array.Copy(temFile, 0, DatBuf, 0, temFile.Count)
                '加密
                ByteCodec.Scramble(True, DatBuf, 0, DatBuf.Count)
                Dim RetArr() As Byte
                RetArr = NativeCrypto.EncryptWithPassword(DatBuf, NativeCrypto.EncStringDmr0)
                ' Grows the ciphertext by five bytes: one for ByteCodec.Checksum over the
                ' ciphertext, then four for a big-endian running sum. The sum starts at &H5AA5,
                ' and its loop runs through Count-5, so it includes the one-byte checksum. For
                ' example, a sum of &H00012345 is stored as 00, 01, 23, 45.
                ReDim Preserve RetArr(RetArr.Count - 1 + 5)
                RetArr(RetArr.Count - 1 - 4) = ByteCodec.Checksum(RetArr, 0, RetArr.Count - 5)    ''校验
                l_计数Flash0x1000 = &H5AA5

                Dim idx As Integer
                For idx = 0 To RetArr.Count - 1 - 4
                    l_计数Flash0x1000 = l_计数Flash0x1000 + RetArr(idx)
                Next idx
                '取低位字节

                RetArr(RetArr.Count - 1 - 3) = l_计数Flash0x1000 \ &H1000000
                RetArr(RetArr.Count - 1 - 2) = (l_计数Flash0x1000 \ &H10000) Mod 256
                RetArr(RetArr.Count - 1 - 1) = (l_计数Flash0x1000 Mod &H10000) \ &H100
                RetArr(RetArr.Count - 1 - 0) = l_计数Flash0x1000 Mod &H100
                My.Computer.FileSystem.WriteAllBytes(strFilePath, RetArr, False)

                Return True
            Else
                Dim bytDB() As Byte
                If arrbytDatBuf Is Nothing Then
                    bytDB = FlashImage
                Else
                    bytDB = arrbytDatBuf
                End If

                Dim RetArr() As Byte

                ' Protocol V2 passes the unscrambled buffer to EncryptAuthenticated and writes its
                ' output unchanged, with no trailer. A Nothing result returns False before
                ' anything is written.
                RetArr = NativeCrypto.EncryptAuthenticated(bytDB, NativeCrypto.EncStringDmr0)
                If RetArr Is Nothing Then
                    Return False
                End If

                My.Computer.FileSystem.WriteAllBytes(strFilePath, RetArr, False)
            End If
        Else
            Dim vi4adr As Integer = 0
            Dim bytTemp As Byte
            Dim SubKey() As Byte
            Dim idx As Integer
            '计算校验值 取低位字节
            Dim l_校验和 As Long
            Dim VarKey As Integer = 0
            Dim i As Integer
            Dim j As Integer

            ' Layout for the default format: the encoded image occupies [0, BufferLimit). The
            ' random key area follows it; its leading bytes seed each kilobyte, and the bytes from
            ' BufferLimit + 512 onward form a 256-entry add table. The last four bytes receive the
            ' checksum.
            ReDim SubKey(BufferLimit - 1 + giFLASH_PAGE_ROWS + 256 + 256 * 3)

            ' When chkSoftAdj_22 is ticked, the buffer is written unencoded and SubKey is not
            ' used.
            If My.Forms.frmSoftAdj.chkSoftAdj_22.Checked Then
                My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytDatBuf, False)
            Else
                Dim random As System.Random
                random = New System.Random(CInt(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue))
                ' Fills 20 blocks of 256 random bytes, starting at BufferLimit.
                For i = 0 To 19
                    For j = 0 To 255
                        SubKey(BufferLimit + 256 * i + j) = random.Next(0, giFLASH_PAGE_BYTES) Mod 256
                    Next j
                Next i

                Dim k As Integer
                ' Only whole kilobytes are encoded, so any tail of BufferLimit past the last
                ' multiple of 1024 stays zero. Block k starts VarKey at the random byte
                ' SubKey(BufferLimit + k). Byte j then gets Table[VarKey] + VarKey added, and
                ' VarKey steps by one, wrapping at 256. Example: a start of 254 uses entries 254,
                ' 255, 0, 1 and adds 254, 255, 0, 1 for j = 0 to 3.
                For k = 0 To BufferLimit \ 1024 - 1
                    i = k * 1024
                    VarKey = SubKey(BufferLimit + k)
                    For j = 0 To 1023
                        ' CInt keeps the sum in Integer range, since it can reach 765 before Mod
                        ' 256.
                        SubKey(i + j) = (CInt(arrbytDatBuf(i + j)) + SubKey(BufferLimit + 512 + VarKey) + VarKey) Mod 256
                        VarKey = VarKey + 1
                        If VarKey >= 256 Then
                            VarKey = 0
                        End If
                    Next j
                Next k

                ' The sum starts at &H19134589 and covers every byte but the last four. It is
                ' taken before the final pass below changes those bytes.
                l_校验和 = &H19134589
                For idx = 0 To SubKey.Count - 1 - 4
                    l_校验和 = l_校验和 + SubKey(idx)
                Next idx
                '取低位字节
                SubKey(SubKey.Count - 1 - 3) = l_校验和 \ &H1000000 Mod 256
                ' Together with the line above, this splits the sum big-endian. Integer division
                ' binds tighter than Mod, so each byte is (sum \ 256^n) Mod 256.
                SubKey(SubKey.Count - 1 - 2) = l_校验和 \ &H10000 Mod 256
                SubKey(SubKey.Count - 1 - 1) = (l_校验和 Mod &H10000) \ &H100
                SubKey(SubKey.Count - 1 - 0) = l_校验和 Mod &H100

                ' The final pass runs over each full 256-byte block, including the checksum bytes
                ' when they fall inside one. Bytes 1 to 255 each get the block's first byte added
                ' mod 256, and the first byte stays unchanged. Example: in a block starting with
                ' &H10, a later &HF5 becomes &H05. Bytes after the last full block are not
                ' changed.
                For k = 0 To SubKey.Count \ 256 - 1
                    i = k * 256
                    VarKey = SubKey(i)
                    For j = 1 To 255
                        SubKey(i + j) = (SubKey(i + j) + VarKey) Mod 256
                    Next j
                Next k

                My.Computer.FileSystem.WriteAllBytes(strFilePath, SubKey, False)
            End If
        End If

        ' Restores the Hidden flag cleared at the start. It reads the current attributes first, so
        ' any other flags stay as they are.
        If b_原为隐藏文件 Then
            System.IO.File.SetAttributes(strFilePath, System.IO.File.GetAttributes(strFilePath) Or FileAttributes.Hidden)
        End If

        LogTimestamped("文件:保存 --> 成功")

        Return True
    End Function

    ''' <summary>
    ''' Reads an Intel HEX file into FlashImage. Type 00 records write their data at iStartAddr plus
    ''' the record address, and type 04 records set iStartAddr. Other record types and each record's
    ''' checksum field are ignored. The image is then shown with ShowMcuFlash, and the function
    ''' always returns True.
    ''' </summary>
    Public Function LoadIntelHexFile(ByVal strFilePath As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim ihex_行字符总数 As Integer
        Dim ihex_行首址 As Integer
        Dim ihex_行类型 As Integer
        Dim k As Integer
        Dim iStartAddr As Integer

        Dim sRows() As String
        ' Removing CR first lets files with CRLF or LF line ends split into the same rows.
        sRows = Split(My.Computer.FileSystem.ReadAllText(strFilePath).Replace(vbCr, ""), vbLf, -1, CompareMethod.Text)

        ' When chkSoftAdj_12 is ticked, the first BufferLimit bytes are filled with random values
        ' before parsing. Addresses that no record covers then hold random data instead of the
        ' previous image.
        If My.Forms.frmSoftAdj.chkSoftAdj_12.Checked Then
            Dim random As System.Random
            random = New System.Random(CInt(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue))
            For i = 0 To BufferLimit - 1
                FlashImage(i) = random.Next(0, giFLASH_PAGE_BYTES) Mod 256
            Next i
        End If

        i = 0
        iStartAddr = 0
        ' Option Compare Text makes this match case-insensitive. The loop ends at this end record or
        ' after the last row; blank rows are skipped.
        Do Until i >= sRows.Length OrElse sRows(i).Trim() = ":00000001FF"
            If sRows(i).Trim() = "" Then i = i + 1 : Continue Do
            ' Fields sit at fixed columns after the leading colon: chars 2-3 hold the byte count,
            ' 4-7 the address, 8-9 the record type, and data starts at char 10 with two hex digits
            ' per byte. Val returns 0 for a field with no hex digits.
            ihex_行字符总数 = Val("&H" & Mid(sRows(i), 2, 2))
            ihex_行首址 = Val("&H" & Mid(sRows(i), 4, 4))
            ihex_行类型 = Val("&H" & Mid(sRows(i), 8, 2))
            If ihex_行类型 = 0 Then
                j = 0
                For k = ihex_行首址 To ihex_行首址 + ihex_行字符总数 - 1
                    FlashImage(iStartAddr + k) = Val("&H" & Mid(sRows(i), 10 + j * 2, 2))
                    j = j + 1
                Next k
            ElseIf ihex_行类型 = 4 Then '高位首址
                ' The extended address is the upper word minus &H800, times giFLASH_PAGE_BYTES. So
                ' &H0800 maps to buffer offset 0, and &H0801 maps to giFLASH_PAGE_BYTES.
                iStartAddr = (CInt(Val("&H" & Mid(sRows(i), 10, 4))) - &H800) * giFLASH_PAGE_BYTES
            End If
            i = i + 1
        Loop

        ShowMcuFlash(FlashImage, 0, BufferLimit - 1, True)

        Return True
    End Function

    ''' <summary>
    ''' Asks for a .bin path and refreshes the checksum inside FlashImage:
    ''' JalnovexFirmware.ComputeChecksum for LYCG003, otherwise the inline sum. It then writes
    ''' FlashImage bytes ConfigFieldA through ConfigFieldB via SaveDatToBin and updates the path
    ''' labels. Returns True when the dialog is cancelled, and False only when the write fails.
    ''' </summary>
    Public Function SaveDatToBinDialog() As Boolean
        Dim strFileNames() As String
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog
        Dim i As Integer
        ' The array is sized ConfigFieldB + 1 so its offsets match FlashImage. Bytes below
        ' ConfigFieldA stay zero in the output.
        Dim bytDat(ChannelParameters.ConfigFieldB) As Byte

        saveFileDialog1.Filter = "bin(*.bin)|*.bin"
        saveFileDialog1.FilterIndex = 1

        saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = saveFileDialog1.FileNames
            ' Keeps only the first selected name.
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)
            If ChannelParameters.ModelCode = "LYCG003" Then
                JalnovexFirmware.ComputeChecksum()
            Else
                Dim idx As Integer
                Dim l_校验和 As Integer
                ' Sums FlashImage from ConfigFieldC to ConfigFieldI - 1, starting at &H5AA5, and
                ' stores the result in the image itself, so later saves also carry it. The low
                ' byte goes to ConfigFieldI and (sum Mod giFLASH_PAGE_BYTES) \ &H100 goes to
                ' ConfigFieldJ. For a sum of &H1234 below giFLASH_PAGE_BYTES, that gives &H34 and
                ' &H12.
                l_校验和 = &H5AA5

                For idx = ChannelParameters.ConfigFieldC To ChannelParameters.ConfigFieldI - 1
                    l_校验和 = l_校验和 + FlashImage(idx)
                Next idx
                '取低位字节

                FlashImage(ChannelParameters.ConfigFieldI) = l_校验和 Mod &H100
                FlashImage(ChannelParameters.ConfigFieldJ) = (l_校验和 Mod giFLASH_PAGE_BYTES) \ &H100
            End If

            For i = ChannelParameters.ConfigFieldA To ChannelParameters.ConfigFieldB
                bytDat(i) = FlashImage(i)
            Next i

            If Not SaveDatToBin(bytDat, RadioMain.CurrentFilePaths(0)) Then
                saveFileDialog1.Dispose()
                Return False
            End If
            RadioMain.StatusBarPathText = RadioMain.CurrentFilePaths(0) + "    "

            My.Forms.frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) + "    "
            My.Forms.frmAdjMode.lblAdjMode_8.Text = RadioMain.CurrentFilePaths(0)
        End If

        saveFileDialog1.Dispose()
        SaveDatToBinDialog = True
    End Function

    ''' <summary>
    ''' Writes the bytes unchanged. Any exception jumps to the handler, which shows an error hint
    ''' and returns False.
    ''' </summary>
    Public Function SaveDatToBin(ByVal arrbytDatBuf() As Byte, ByVal strFilePath As String) As Boolean
        On Error GoTo err_SaveDatToBin

        My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytDatBuf, False)

        Return True

err_SaveDatToBin:
        ErrorHint.ShowErrorHint("modSoftAdj->SaveDatToBin")
        Return False
    End Function

    ''' <summary>
    ''' Asks for a path using ProgramSession.DatFileFilter and saves FlashImage through SaveDatFile.
    ''' On success it shows the path in the status bar and on both forms. Cancelling still returns
    ''' True.
    ''' </summary>
    Public Function SaveDatFileDialog() As Boolean
        Dim strFileNames() As String
        Dim sd1 As New System.Windows.Forms.SaveFileDialog

        sd1.Filter = ProgramSession.DatFileFilter
        sd1.FilterIndex = 1

        sd1.InitialDirectory = System.IO.Path.GetDirectoryName(ProgramSession.LastFilePath)

        If sd1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = sd1.FileNames
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)

            If Not SaveDatFile(FlashImage, RadioMain.CurrentFilePaths(0)) Then
                sd1.Dispose()
                Return False
            End If

            RadioMain.StatusBarPathText = RadioMain.CurrentFilePaths(0) + "    "
            My.Forms.frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) + "    "
            My.Forms.frmAdjMode.lblAdjMode_8.Text = RadioMain.CurrentFilePaths(0)
        End If

        sd1.Dispose()
        SaveDatFileDialog = True
    End Function

    ''' <summary>
    ''' Lets the user pick one file matching strFilter and loads it with LoadImageFile. On success
    ''' it shows the path and calls BuildVersionInfo. Returns the chosen path, or an empty string
    ''' when cancelled or when loading fails. CurrentFilePaths(0) is set before loading, so it holds
    ''' the chosen name even if the load fails.
    ''' </summary>
    Public Function PickOpenFilePath(ByVal strFilter As String) As String
        Dim strFileNames() As String
        Dim od As New System.Windows.Forms.OpenFileDialog
        Dim strFilePath As String = ""

        od.Filter = strFilter
        od.FilterIndex = 1

        od.InitialDirectory = System.IO.Path.GetDirectoryName(ProgramSession.LastFilePath)
        od.Multiselect = False
        od.ReadOnlyChecked = False
        od.ShowReadOnly = False

        If od.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = od.FileNames
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)

            If LoadImageFile(RadioMain.CurrentFilePaths(0), False) Then
                strFilePath = strFileNames(0)
                RadioMain.StatusBarPathText = RadioMain.CurrentFilePaths(0) + "    "

                My.Forms.frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) + "    "
                My.Forms.frmAdjMode.lblAdjMode_8.Text = RadioMain.CurrentFilePaths(0)

                BuildVersionInfo()
            Else
                strFilePath = ""
            End If
        End If

        od.Dispose()
        PickOpenFilePath = strFilePath
    End Function

    ''' <summary>
    ''' For models other than LYCG003, writes a bin sized for the SPI flash chosen on frmAdj4816: 2,
    ''' 4, 8 or 16 MiB, or 4 MiB after an error message if none is chosen. The file holds the image
    ''' from address ConfigFieldAh upward. LYCG003 gets no dialog, and the function returns True in
    ''' every case.
    ''' </summary>
    Public Function SaveFlashImageByChip() As Boolean
        Dim strFileNames() As String
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog
        Dim man_最大型号 As Integer
        Dim i As Integer

        If ChannelParameters.ModelCode <> "LYCG003" Then
            If My.Forms.frmAdj4816.radSs_W25Q32_4MB.Checked Then
                man_最大型号 = MCU_FLASH_CNT_JALNOVEX32F * 4
            ElseIf My.Forms.frmAdj4816.radSs_W25Q64_8MB.Checked Then
                man_最大型号 = MCU_FLASH_CNT_JALNOVEX32F * 4 * 2
            ElseIf My.Forms.frmAdj4816.radSs_W25Q128_16MB.Checked Then
                man_最大型号 = MCU_FLASH_CNT_JALNOVEX32F * 4 * 4
            ElseIf My.Forms.frmAdj4816.radSs_W25Q16_2MB.Checked Then
                man_最大型号 = MCU_FLASH_CNT_JALNOVEX32F * 2
            Else
                man_最大型号 = 1024 * 1024 * 4
                MsgBox("出错! 不是合法的存贮器型号! 251010_172721")
            End If

            Dim arrbytTemp(man_最大型号 - 1) As Byte
            saveFileDialog1.Filter = "W25Q32 Dat(*.Bin)|*.Bin"
            saveFileDialog1.FilterIndex = 1

            saveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(ProgramSession.LastFilePath)

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strFileNames = saveFileDialog1.FileNames
                ReDim Preserve strFileNames(0)
                RadioMain.CurrentFilePaths(0) = strFileNames(0)

                ' Output byte i comes from absolute address ConfigFieldAh + i: from FlashImage
                ' below BufferLimit, otherwise from ExtraImage at that same absolute index.
                ' Example with ConfigFieldAh = &H1000 and BufferLimit = &H10000: i = &HEFFF reads
                ' FlashImage(&HFFFF), and i = &HF000 reads ExtraImage(&H10000).
                For i = 0 To man_最大型号 - 1
                    If i < BufferLimit - ChannelParameters.ConfigFieldAh Then
                        arrbytTemp(i) = FlashImage(ChannelParameters.ConfigFieldAh + i)
                    Else
                        arrbytTemp(i) = ExtraImage(ChannelParameters.ConfigFieldAh + i)
                    End If
                Next i

                My.Computer.FileSystem.WriteAllBytes(RadioMain.CurrentFilePaths(0), arrbytTemp, False)
            End If
        End If

        saveFileDialog1.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Reads a chosen bin file and copies all its bytes into FlashImage through
    ''' ByteCodec.CopyBlock. The copy starts at ConfigFieldBq when that is positive, otherwise at
    ''' ConfigFieldAh. Returns CopyBlock's result, False on cancel, and False after an error hint if
    ''' anything throws. A failed copy also shows a message box.
    ''' </summary>
    Public Function LoadBinIntoSpiBuffer() As Boolean
        Dim strFileNames() As String
        Dim od As New System.Windows.Forms.OpenFileDialog
        Dim strFilePath As String
        Dim bytDatSource(), bytDatTarget() As Byte
        Dim bOk As Boolean

        On Error GoTo err_Handler
        '这几句放到这里,就正常了。否则报 “引用对象出错”
        strFilePath = ""
        bOk = False

        od.Filter = "W25Q32 Dat(*.Bin)|*.Bin"
        od.FilterIndex = 1

        od.InitialDirectory = System.IO.Path.GetDirectoryName(RadioMain.CurrentFilePaths(0))
        od.Multiselect = False
        od.ReadOnlyChecked = False
        od.ShowReadOnly = False

        If od.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = od.FileNames
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)

            strFilePath = strFileNames(0)
        End If

        If strFilePath <> "" Then
            If System.IO.File.Exists(strFilePath) Then
                bytDatSource = My.Computer.FileSystem.ReadAllBytes(strFilePath)
                ' A positive ConfigFieldBq takes priority over ConfigFieldAh as the load address.
                If ChannelParameters.ConfigFieldBq > 0 Then
                    bOk = ByteCodec.CopyBlock(bytDatSource, 0, FlashImage, ChannelParameters.ConfigFieldBq, bytDatSource.Count)
                Else
                    bOk = ByteCodec.CopyBlock(bytDatSource, 0, FlashImage, ChannelParameters.ConfigFieldAh, bytDatSource.Count) '260512_104500
                End If

                If bOk = False Then
                    MsgBox("260512_104629 打开Bin文件到SPI数据缓冲区--出错了!")
                Else
                    My.Forms.frmAdj4816.lblAdj4816_100.Text = strFilePath
                End If
            End If
        End If

        od.Dispose()
        Return bOk

err_Handler:
        od.Dispose()
        ErrorHint.ShowErrorHint("260512_104556  modSoftAdj->OpenBinFileToSpiDatBuf")
        Return False
    End Function

    ''' <summary>
    ''' Reads a chosen bin and places it byte by byte from the hex start address typed in
    ''' txtSoftAdj_28. Addresses below BufferLimit go to FlashImage, the rest to ExtraImage at the
    ''' same absolute index. Returns True whether or not a file was loaded.
    ''' </summary>
    Public Function LoadFontBinAtAddress() As Boolean
        Dim strFileNames() As String
        Dim od As New System.Windows.Forms.OpenFileDialog
        Dim strFilePath As String = ""
        Dim i As Integer
        '用户输入的开始地址
        Dim byt文件数据() As Byte
        Dim iStartAddr As Integer

        My.Forms.frmSoftAdj.lblSoftAdj_19.Text = ""
        strFilePath = ""

        ' TryParse with HexNumber accepts plain hex digits such as 1A000, without a 0x prefix. On
        ' failure iStartAddr becomes 0, so the file is loaded at address 0.
        Integer.TryParse(My.Forms.frmSoftAdj.txtSoftAdj_28.Text, Globalization.NumberStyles.HexNumber, Nothing, iStartAddr)

        od.Filter = "W25Q Dat(*.Bin)|*.Bin"
        od.FilterIndex = 1

        od.InitialDirectory = System.IO.Path.GetDirectoryName(RadioMain.CurrentFilePaths(0))
        od.Multiselect = False
        od.ReadOnlyChecked = False
        od.ShowReadOnly = False

        If od.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = od.FileNames
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)

            strFilePath = strFileNames(0)
        End If

        If strFilePath <> "" And System.IO.File.Exists(strFilePath) Then
            byt文件数据 = My.Computer.FileSystem.ReadAllBytes(strFilePath)

            Dim iNumPos As Integer
            For i = 0 To byt文件数据.Length - 1
                iNumPos = iStartAddr + i
                If iNumPos < BufferLimit Then
                    FlashImage(iNumPos) = byt文件数据(i)
                Else
                    ExtraImage(iNumPos) = byt文件数据(i)
                End If
            Next i
            My.Forms.frmSoftAdj.lblSoftAdj_19.Text = "字库文件已打开!"
        End If

        od.Dispose()
        LoadFontBinAtAddress = True

    End Function

    ''' <summary>
    ''' Saves the inclusive address range typed in hex in txtSoftAdj_26 and txtSoftAdj_27 to a bin
    ''' file. Bytes below BufferLimit come from FlashImage, the rest from ExtraImage. Returns True
    ''' after a save or a cancel, and False when start exceeds end or when an error is caught.
    ''' </summary>
    Public Function SaveAddressRangeBin() As Boolean
        Dim strFileNames() As String
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog
        Dim i As Integer
        Dim strFilePath As String
        Dim iStartAddr As Integer
        Dim iEndAddr As Integer
        Dim iLen As Integer

        On Error GoTo err_Handler

        My.Forms.frmSoftAdj.lblSoftAdj_19.Text = ""

        Integer.TryParse(My.Forms.frmSoftAdj.txtSoftAdj_26.Text, Globalization.NumberStyles.HexNumber, Nothing, iStartAddr)
        Integer.TryParse(My.Forms.frmSoftAdj.txtSoftAdj_27.Text, Globalization.NumberStyles.HexNumber, Nothing, iEndAddr)
        If iStartAddr > iEndAddr Then
            My.Forms.frmSoftAdj.lblSoftAdj_19.Text = "首地址大于末地址,出错!"
            saveFileDialog1.Dispose()
            Exit Function
        End If
        ' The length is inclusive: start &H1000 and end &H1FFF give &H1000 bytes.
        iLen = iEndAddr - iStartAddr + 1
        Dim bytDat(iLen - 1) As Byte
        strFilePath = "D:\Item\烧写\00字库芯片\"
        ' Creates the default folder if it is missing, so the dialog can open there.
        If (System.IO.Directory.Exists(strFilePath) = False) Then
            My.Computer.FileSystem.CreateDirectory(strFilePath)
        End If
        saveFileDialog1.Filter = "Bin Dat(*.Bin)|*.Bin"
        saveFileDialog1.FilterIndex = 1

        saveFileDialog1.InitialDirectory = strFilePath

        ' The suggested name embeds both bounds in hex; the example above would end in
        ' _1000_1FFF.Bin.
        saveFileDialog1.FileName = "字库_" & Hex(iStartAddr) & "_" & Hex(iEndAddr) & ".Bin"

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strFileNames = saveFileDialog1.FileNames
            ReDim Preserve strFileNames(0)
            RadioMain.CurrentFilePaths(0) = strFileNames(0)

            For i = 0 To iLen - 1
                If iStartAddr + i < BufferLimit Then
                    bytDat(i) = FlashImage(iStartAddr + i)
                Else
                    bytDat(i) = ExtraImage(iStartAddr + i)
                End If
            Next i

            My.Computer.FileSystem.WriteAllBytes(RadioMain.CurrentFilePaths(0), bytDat, False)

            My.Forms.frmSoftAdj.lblSoftAdj_19.Text = "字库文件已保存!"

        End If

        saveFileDialog1.Dispose()
        Return True

err_Handler:
        ErrorHint.ShowErrorHint("modSoftAdj->SaveFirLastAddrBinFile 260627_160828")
        Return False

    End Function

    ''' <summary>
    ''' For models other than LYCG003, fills FlashImage from two fixed files. Font data of 668864
    ''' bytes is decoded and placed from ConfigFieldAq. Configuration bytes ConfigFieldAh through
    ''' ConfigFieldAk are copied from the config file at the same offsets. If a file is missing, its
    ''' buffer stays at zeros, which are still decoded or copied. Always returns True.
    ''' </summary>
    Public Function ExtractConfigAndFonts() As Boolean
        Dim idx As Integer
        Dim i As Integer
        Dim arrBuf_LmDats(668863) As Byte
        Dim arrBuf_CfgDats(BufferLimit - 1) As Byte

        Dim strFilePath As String

        If ChannelParameters.ModelCode <> "LYCG003" Then
            ''----字模表
            strFilePath = "D:\BK4816\Tbl\HzZm.ZmBin"
            If System.IO.File.Exists(strFilePath) Then
                arrBuf_LmDats = My.Computer.FileSystem.ReadAllBytes(strFilePath) ''这个应该要绝对地址
            End If

            idx = 0
            For i = 0 To 668863
                ' Subtracts the SubstituteTable, EncodeTable and KeyStream entries at idx from
                ' each byte, with idx cycling from 0 to 255. Adding 256 * 3 first keeps the value
                ' non-negative for byte-sized entries, because VB's Mod keeps the sign of the
                ' dividend. Example: file byte 5 with entries 1, 2 and 3 gives (5 + 768 - 6) Mod
                ' 256 = 255.
                FlashImage(i + ChannelParameters.ConfigFieldAq) = (arrBuf_LmDats(i) + 256 * 3 - PcComModule.SubstituteTable(idx) - PcComModule.EncodeTable(idx) - PcComModule.KeyStream(idx)) Mod 256
                idx = idx + 1
                If idx > 255 Then
                    idx = 0
                End If
            Next i

            strFilePath = "D:\BK4816\Tbl\Cfg.bin"
            If System.IO.File.Exists(strFilePath) Then
                arrBuf_CfgDats = My.Computer.FileSystem.ReadAllBytes(strFilePath) ''这个应该要绝对地址
            End If

            For i = ChannelParameters.ConfigFieldAh To ChannelParameters.ConfigFieldAk
                FlashImage(i) = arrBuf_CfgDats(i)
            Next i

            MsgBox("取出参数和字模数据:成功!", vbOKOnly, StringTable.Texts(70))
        End If
        Return True
    End Function

    Public Function SucceedStub() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Backs up FlashImage and reads the version info from it. It then loads each Data-folder file
    ''' matched by FindMatchingFiles for extension .la plus DeviceId.ModelNumber. For each file that
    ''' loads, it copies FlashVerifyImage into FlashImage and calls SaveFlashDump. The first
    ''' BufferLimit bytes of FlashImage are restored from the backup at the end.
    ''' </summary>
    Public Function FetchModelVersionSoft() As Boolean
        Dim bytDatBak0(BufferLimit - 1) As Byte
        Dim strDirPath As String
        Dim i As Integer
        Dim ii As Integer
        Dim strFileNames() As String
        Dim strFilePath As String

        On Error GoTo err_FetchModelVerSoft

        For ii = 0 To BufferLimit - 1
            bytDatBak0(ii) = FlashImage(ii)
        Next ii
        FetchExternModelVersion()
        strDirPath = System.Windows.Forms.Application.StartupPath + "\Data\"
        FirmwareUpdater.FindMatchingFiles(strDirPath, ".la" & DeviceId.ModelNumber)
        If FirmwareUpdater.MatchedFiles.Count >= 1 Then
            ReDim strFileNames(FirmwareUpdater.MatchedFiles.Count - 1)
            For i = 0 To strFileNames.Count - 1
                strFileNames(i) = FirmwareUpdater.MatchedFiles(i) '可能是没有扩展名的
            Next i

            For i = 0 To strFileNames.Count - 1
                ' VB compares a String with Nothing as it would with an empty string, so empty
                ' entries are skipped too.
                If strFileNames(i) <> Nothing Then
                    strFilePath = strDirPath & strFileNames(i) '带扩展名
                    If System.IO.File.Exists(strFilePath) Then
                        If LoadFileIntoBuffer(strFilePath) Then
                            For ii = 0 To BufferLimit - 1
                                FlashImage(ii) = FlashVerifyImage(ii)
                            Next ii
                            SaveFlashDump()
                        End If
                    End If
                End If
            Next i
        End If

        For ii = 0 To BufferLimit - 1
            FlashImage(ii) = bytDatBak0(ii)
        Next ii

        Return True

err_FetchModelVerSoft:
        ErrorHint.ShowErrorHint("modSoftAdj->FetchModelVerSoft")
        Return False

    End Function

    ''' <summary>
    ''' Fills DefaultInfoA and DefaultInfoB from FlashImage at ConfigFieldDx and ConfigFieldE, each
    ''' rounded down to a 16-byte boundary. And &amp;HFFFFFFF0 clears the low four bits, so
    ''' &amp;H1237 becomes &amp;H1230. Each array is filled to its own length. Any exception shows
    ''' an error hint and returns False.
    ''' </summary>
    Public Function FetchExternModelVersion() As Boolean
        Dim i As Integer

        On Error GoTo err_FetchModelVer_Extern

        For i = 0 To DefaultInfoA.Count - 1
            DefaultInfoA(i) = FlashImage(i + (ChannelParameters.ConfigFieldDx And &HFFFFFFF0))
        Next i

        For i = 0 To DefaultInfoB.Count - 1
            DefaultInfoB(i) = FlashImage(i + (ChannelParameters.ConfigFieldE And &HFFFFFFF0))
        Next i

        Return True

err_FetchModelVer_Extern:
        ErrorHint.ShowErrorHint("modSoftAdj->FetchModelVer_Extern   2024/9/10 16:51:57")
        Return False
    End Function
End Module
