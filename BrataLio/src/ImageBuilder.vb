Option Compare Text

''' <summary>
''' Merges Intel HEX files into ImageBuffer and patches that data into a template file to make the
''' image.
''' </summary>
Module ImageBuilder

    ''' <summary>
    ''' Upper bound for HexFileNames and for both loops over it, so at most 100 HEX files are merged
    ''' into one image.
    ''' </summary>
    Public Const HEX_FILE_NAME_CNT = 100
    ''' <summary>
    ''' Every HEX data address must fall inside these 512 KiB, or the write fails into the error
    ''' handler.
    ''' </summary>
    Public ImageBuffer(1024 * 512 - 1) As Byte  '0.5M, 即是:4Mbit
    ''' <summary>
    ''' LoadConfig fills this, and BuildImage loads each name in order up to the first empty entry.
    ''' </summary>
    Public HexFileNames(HEX_FILE_NAME_CNT - 1) As String
    ''' <summary>
    ''' BuildImage fully handles only the value "0"; any other value gets the fixed output name and
    ''' a warning.
    ''' </summary>
    Public McuType As String
    Public VersionDescription As String
    ''' <summary>
    ''' Its last four characters are checked against the UID pairs, and its first three are parsed
    ''' as the image number. It is also written into the template, followed by the APP UID text.
    ''' </summary>
    Public ImageName As String
    ''' <summary>
    ''' Offsets into the template file, not into ImageBuffer. ImageNameEndAddr must equal the last
    ''' index the name bytes are written to.
    ''' </summary>
    Public ImageNameStartAddr As Integer
    Public ImageNameEndAddr As Integer
    Public ImageNumberStartAddr As Integer
    Public ImageNumberEndAddr As Integer
    ''' <summary>
    ''' Inclusive template range that receives ImageBuffer starting at ImageBuffer offset 0.
    ''' </summary>
    Public SoftwareStartAddr As Integer
    Public SoftwareEndAddr As Integer

    ''' <summary>
    ''' Reads every setting from HexToBin_Config.ini in the startup folder. Any exception logs a
    ''' fixed tag and returns False, and fields assigned before the failure keep their new values.
    ''' </summary>
    Public Function LoadConfig() As Boolean
        Dim strConfigIniFilePath As String
        Dim nL As Integer
        Dim strTmp As String


        On Error GoTo AA

        strConfigIniFilePath = Application.StartupPath & "\" & "HexToBin_Config.ini"
        '***
        For nL = 0 To (HEX_FILE_NAME_CNT - 1)
            ' The name list is cleared first because the read loop can stop early. Without this,
            ' names from an earlier call past the new gap would still be loaded by BuildImage.
            HexFileNames(nL) = ""
        Next
        '***
        For nL = 0 To (HEX_FILE_NAME_CNT - 1)
            strTmp = SettingsStore._1122("Config", "HexFileName_" & nL.ToString(), strConfigIniFilePath)
            ' A value of "Error" ends the list, so names after the first gap are never read.
            If strTmp = "Error" Then Exit For

            HexFileNames(nL) = strTmp
        Next
        '***
        McuType = SettingsStore._1122("Config", "McuSort", strConfigIniFilePath)
        VersionDescription = SettingsStore._1122("Config", "VerDescribe", strConfigIniFilePath)
        ImageName = SettingsStore._1122("Config", "XW16Pro_ImageName", strConfigIniFilePath)
        '***
        strTmp = SettingsStore._1122("Config", "ImgNameAddrFir", strConfigIniFilePath)
        ' Addresses are stored as hex text, e.g. "1F0" gives 496; text that is not hex makes
        ' LoadConfig return False.
        ImageNameStartAddr = Convert.ToInt32(strTmp, 16)
        strTmp = SettingsStore._1122("Config", "ImgNameAddrLast", strConfigIniFilePath)
        ImageNameEndAddr = Convert.ToInt32(strTmp, 16)
        '***
        strTmp = SettingsStore._1122("Config", "ImgNoAddrFir", strConfigIniFilePath)
        ImageNumberStartAddr = Convert.ToInt32(strTmp, 16)
        strTmp = SettingsStore._1122("Config", "ImgNoAddrLast", strConfigIniFilePath)
        ImageNumberEndAddr = Convert.ToInt32(strTmp, 16)
        '***
        strTmp = SettingsStore._1122("Config", "SoftAddrFir", strConfigIniFilePath)
        SoftwareStartAddr = Convert.ToInt32(strTmp, 16)
        strTmp = SettingsStore._1122("Config", "SoftAddrLast", strConfigIniFilePath)
        SoftwareEndAddr = Convert.ToInt32(strTmp, 16)
        '***
        Return (True)
AA:
        Call AppLogger._105B("2024-12-20 9:31:41")
        Return (False)
    End Function

    ''' <summary>
    ''' Loads the config and fills ImageBuffer with &amp;HFF, then merges the HEX files. It derives
    ''' the output name from two UID blocks and patches the default template's name, number and
    ''' software range. It writes the result to the startup folder. Any runtime error returns False.
    ''' </summary>
    Public Function BuildImage() As Boolean
        Dim nL As Integer
        Dim iCnt As Integer
        Dim strBurnerDefCfgFilePath As String
        Dim strBinFileName As String
        Dim strBinFilePath As String
        Dim strBuf As String
        Dim byBuf As Byte()
        Dim ending As Byte()
        ' Only elements 4 and 5 of this buffer are used, and only 6 and 7 of the next.
        Dim byChkMcuUniqueImage_Cur_FlashBuf(15) As Byte
        Dim byChkMcuUniqueImage_Bin_FlashBuf(15) As Byte
        Dim iVal As Integer
        Dim strAppV16Uid1 As String
        Dim strAppV16Uid2 As String
        Dim strAppV16Uid3 As String
        Dim strAppV16Uid4 As String


        On Error GoTo AA
        '***
        If Not LoadConfig() Then Return (False)
        '*
        For nL = 0 To ImageBuffer.Count - 1
            ' Bytes not covered by any HEX record stay &HFF.
            ImageBuffer(nL) = &HFF
        Next

        For nL = 0 To (HEX_FILE_NAME_CNT - 1)
            ' Files load in list order up to the first empty name; a later file overwrites bytes
            ' an earlier one set.
            If HexFileNames(nL) = "" Then Exit For
            '***
            If Not ParseHexFile(Application.StartupPath & "\" & HexFileNames(nL)) Then Return (False)
        Next
        '*
        If McuType = "0" Then
            ' The IAP block at 5110–5115 and the APP block at 131062–131067 use the same relative
            ' offsets, so each read here has a twin 125952 bytes higher.
            byChkMcuUniqueImage_Cur_FlashBuf(4) = ImageBuffer(5114)
            byChkMcuUniqueImage_Cur_FlashBuf(5) = ImageBuffer(5115)
            ' High nibble plus 20, low nibble, then byte 5 with bit 5 cleared; e.g. &H36, &H1F
            ' gives "23" & "06" & "31" = "230631".
            iVal = (byChkMcuUniqueImage_Cur_FlashBuf(4) \ 16) + 20
            strAppV16Uid1 = iVal.ToString().PadLeft(2, "0"c) & (byChkMcuUniqueImage_Cur_FlashBuf(4) And &HF).ToString().PadLeft(2, "0"c) & (byChkMcuUniqueImage_Cur_FlashBuf(5) And &HDF).ToString().PadLeft(2, "0"c)

            byChkMcuUniqueImage_Bin_FlashBuf(6) = ImageBuffer(131066)
            byChkMcuUniqueImage_Bin_FlashBuf(7) = ImageBuffer(131067)
            iVal = (byChkMcuUniqueImage_Bin_FlashBuf(6) \ 16) + 20
            strAppV16Uid2 = iVal.ToString().PadLeft(2, "0"c) & (byChkMcuUniqueImage_Bin_FlashBuf(6) And &HF).ToString().PadLeft(2, "0"c) & (byChkMcuUniqueImage_Bin_FlashBuf(7) And &HDF).ToString().PadLeft(2, "0"c)
            '***
            strAppV16Uid3 = RadioMemory._108D(ImageBuffer(5110))
            strAppV16Uid4 = RadioMemory._108D(ImageBuffer(131062))
            '***
            strBuf = DelayUtil._FC9(ImageBuffer(5112)) & DelayUtil._FC9(ImageBuffer(5111))
            strBinFileName = DelayUtil._FC9(ImageBuffer(131064)) & DelayUtil._FC9(ImageBuffer(131063))
            '***
            If Not (strBuf = strBinFileName) Or Not (strBinFileName = Mid(ImageName, Len(ImageName) - 4 + 1, 4)) Then Call MsgBox("IAP的UID与APP的UID不一样! 2024-12-20 16:33:53", MsgBoxStyle.Critical, ResourceStrings._1119(70))

            ' The output name is ImageName, then the APP UID, then "-", the version text and
            ' "-IAP_" with the IAP UID and its four trailing characters. After that come "_APP_",
            ' the APP UID and its four trailing characters, and ".V16PY32Config".
            strBinFileName = "-" & VersionDescription & "-"
            strBinFileName = strBinFileName & "IAP" & "_" & strAppV16Uid1
            strBinFileName = strBinFileName & "_" & Mid(strAppV16Uid3, 2, 2) & Mid(strAppV16Uid3, 5, 2)
            strBinFileName = strBinFileName & "_" & "APP" & "_" & strAppV16Uid2
            strBinFileName = strBinFileName & "_" & Mid(strAppV16Uid4, 2, 2) & Mid(strAppV16Uid4, 5, 2)
            strBinFilePath = ImageName & strAppV16Uid2 & strBinFileName & ".V16PY32Config"
            '***
            Call HexParser._BCD(Application.StartupPath & "\", ".V16PY32Config")
        Else
            ' Any McuType other than "0" still writes an output file, under this fixed name.
            strBinFilePath = "NameError.V16PY32Config"
            ' This gives the name field in the template a fixed suffix when no UID was read.
            strAppV16Uid2 = "241220"
            '***
            Call MsgBox("MCU类型没有处理,请升级程序! 2024-12-20 16:50:38", MsgBoxStyle.Critical, ResourceStrings._1119(70))
        End If
        '***
        strBurnerDefCfgFilePath = Application.StartupPath & "\" & "BurnerDefCfg.xw"
        ' The default template is read whole and patched in memory. The file on disk is never
        ' changed.
        If My.Computer.FileSystem.FileExists(strBurnerDefCfgFilePath) Then
            byBuf = My.Computer.FileSystem.ReadAllBytes(strBurnerDefCfgFilePath)
        Else
            Call MsgBox("出错了, 因为没有默认的轩微文件! 2024-12-21 10:28:10", MsgBoxStyle.Critical, ResourceStrings._1119(70))
            '***
            Application.Exit()
            ' Application.Exit returns to its caller, so this Return is still needed to keep the
            ' method from continuing without a template.
            Return (False)
        End If
        '*
        ending = System.Text.Encoding.UTF8.GetBytes(ImageName & strAppV16Uid2)
        ' iCnt ends on the last index written. For example, a start of &H100 with 10 UTF-8 bytes
        ' ends at &H109, which must equal ImageNameEndAddr. Non-ASCII characters take several
        ' bytes each.
        iCnt = ImageNameStartAddr
        For nL = 0 To (ending.Count - 1)
            iCnt = ImageNameStartAddr + nL
            byBuf(iCnt) = ending(nL)
        Next
        '***
        If Not (iCnt = ImageNameEndAddr) Then
            ' A name that ends early only warns. One that runs past the end warns and returns
            ' False before any file is written.
            Call MsgBox("HexToBin镜像名称出现异常 2024-12-20 11:08:44", MsgBoxStyle.Critical, ResourceStrings._1119(70))
            If iCnt > ImageNameEndAddr Then Return (False)
        End If
        '*
        iVal = Val(Mid(ImageName, 1, 3))
        byBuf(ImageNumberStartAddr + 0) = iVal Mod 256
        byBuf(ImageNumberStartAddr + 1) = iVal \ 256
        '***
        For iCnt = SoftwareStartAddr To SoftwareEndAddr
            byBuf(iCnt) = ImageBuffer(iCnt - SoftwareStartAddr)
        Next
        '***
        My.Computer.FileSystem.WriteAllBytes(Application.StartupPath() & "\" & strBinFilePath, byBuf, False)

        Return (True)
AA:
        Call AppLogger._105B("2024-12-20 10:38:35")
        Return (False)
    End Function

    ''' <summary>
    ''' Accepts record types 0, 1, 4 and 5 only, and rejects data records that come before any type
    ''' 4 record. On failure it logs the line that failed and returns False.
    ''' </summary>
    Public Function ParseHexFile(strHexFilePath As String) As Boolean
        ' Each line is parsed into byBuf: count, two address bytes, type, data, then checksum.
        Dim nIdx As Integer
        Dim nLen As Integer
        Dim strHexLine As String
        Dim byRecordTypeVal As Byte
        Dim byBuf(20) As Byte
        Dim ss As Integer
        ' Base from the latest type 4 record, added to each data record's 16-bit offset.
        Dim uAddr As Integer
        Dim nOffset As Integer
        Dim bExtendLinearAddrFlag As Boolean

        On Error GoTo AA

        bExtendLinearAddrFlag = False
        uAddr = 0
        ' Text passed to the logger on failure. Each line replaces it, and a failing check appends
        ' its own fixed tag.
        Dim salvation As String = "2024-12-19 19:02:31"

        ' A missing or unreadable file goes to the handler and logs the starting text.
        For Each strHexLine In IO.File.ReadAllLines(strHexFilePath)  '***ReadAllLines

            salvation = strHexLine

            ' An empty line also fails here, because Mid returns "" for it.
            If Mid(strHexLine, 1, 1) <> ":" Then
                salvation &= "  2024-12-19 19:02:53"
                GoTo AA
            End If

            ' Bytes after the colon, e.g. 43 characters give 21; 21 is the limit (1 count, 2
            ' address, 1 type, 16 data, 1 checksum).
            nLen = (Len(strHexLine) - 1) \ 2
            If nLen > byBuf.Count Then
                salvation &= "  2024-12-19 20:52:35"
                GoTo AA
            End If

            ' Any pair that is not hex raises a FormatException, which goes to the handler.
            For nIdx = 0 To nLen - 1
                byBuf(nIdx) = Convert.ToInt32(Mid(strHexLine, 2 + nIdx * 2, 2), 16)
            Next

            ss = 0
            ' The sum stops before the last byte because that byte is the checksum being checked.
            For nIdx = 0 To nLen - 2
                ss += byBuf(nIdx)
            Next

            ' Checksum is the two's complement of the byte sum, e.g. a sum of &H1E2 needs &H1E.
            If ((&H100 - (ss Mod &H100)) Mod &H100) <> byBuf(nLen - 1) Then
                salvation &= "  2024-12-19 20:54:49"
                GoTo AA
            End If

            ' From here on, a failure logs the line with a prefix tag instead of a suffix.
            salvation = "2024-12-19 21:40:10  " & strHexLine

            '***

            byRecordTypeVal = byBuf(3)
            Select Case byRecordTypeVal
                Case 0
                    If Not bExtendLinearAddrFlag Then
                        salvation &= "  2024-12-19 21:09:08"
                        GoTo AA
                    End If
                    ' The record's address field is passed low byte (byBuf(2)) first, then high
                    ' byte (byBuf(1)), following the Intel HEX byte order.
                    nOffset = HexParser._BC6(byBuf(2), byBuf(1))
                    If nOffset = 1 Then
                        salvation = "2024-12-19 21:51:14  " & strHexLine
                    End If
                    '***
                    For nIdx = 0 To (byBuf(0) - 1)
                        ' The data length comes from the record's count byte in byBuf(0).
                        ImageBuffer(uAddr + nOffset + nIdx) = byBuf(4 + nIdx)
                    Next

                ' Lines after the end-of-file record are never read.
                Case 1
                    'End Of File record
                    '***
                    Exit For
                ' Extended segment address and start segment address records are rejected.
                Case 2
                    salvation &= "  2024-12-19 21:24:45"
                    GoTo AA
                Case 3
                    salvation &= "  2024-12-19 21:25:36"
                    GoTo AA
                Case 4
                    ' The flag is set before the check below. A failing check leaves through the
                    ' handler anyway, so the flag never outlives a rejected record.
                    bExtendLinearAddrFlag = True

                    ' Only extended addresses &H08xx are accepted, and the &H08 is dropped, so
                    ' &H0801 maps to buffer offset &H10000.
                    If byBuf(4) <> 8 Then
                        salvation &= "  2024-12-19 21:06:33"
                        GoTo AA
                    End If

                    ' The low byte becomes bits 16–23, so only values 0 to 7 keep addresses inside
                    ' ImageBuffer.
                    uAddr = CInt(byBuf(5)) << 16
                ' Start linear address records are accepted and ignored.
                Case 5
                    'Do nothing
                Case Else
                    salvation &= "  2024-12-19 21:25:32"
                    GoTo AA
            End Select
        Next

        '***
        Return (True)
AA:
        Call AppLogger._105B(salvation)
        Return (False)
    End Function
End Module
