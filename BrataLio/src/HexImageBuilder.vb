' Builds a configuration file from one or more Intel HEX files. LoadConfig reads the HEX file
' list, the MCU type, the image name and three address ranges from HexToBin_Config.ini.
' BuildOutputImage fills ImageBuffer with &HFF and has LoadHexFile parse each listed file into it.
' It then copies parts of the buffer into a template read from BurnerDefCfg.xw and writes the
' result under a name built from bytes in the buffer. The buffer, file list and addresses are
' shared module state, so LoadConfig must run first, and BuildOutputImage calls it itself. Errors
' go through ShowErrorHint and make the function return False.
Option Compare Text

Module HexImageBuilder

    Public Const HEX_FILE_NAME_CNT As Int32 = 100

    ''' <summary>
    ''' LoadHexFile writes at bAddr plus the record address, so a record whose index reaches 524288
    ''' raises an error and the load fails.
    ''' </summary>
    Public ImageBuffer(512 * 1024 - 1) As Byte          ' 要写入ISP-Flash的字节
    ''' <summary>
    ''' Filled in order from the INI; the first empty entry ends the list that BuildOutputImage
    ''' processes.
    ''' </summary>
    Public HexFileNames(HEX_FILE_NAME_CNT - 1) As String                   ' 文本, 要写入ISP-Flash的HEX文件名

    Public McuType As String           ' String, 不同的MCU类型
    Public VersionDescription As String           ' String, 不同类型的固件型号描述
    Public XW16ProImageName As String           ' String, XW16Pro进行私有化处理后, 放入固件的字符串(8bit)
    Public ImgNameAddrFirst As Int32            ' 在BIN文件里, 放XW16Pro私有化字符串的起始地址
    Public ImgNameAddrLast As Int32            ' 在BIN文件里, 放XW16Pro私有化字符串的结束地址
    Public ImgNoAddrFirst As Int32            ' 在BIN文件里, 放XW16Pro固件编号的起始地址
    Public ImgNoAddrLast As Int32            ' 在BIN文件里, 放XW16Pro固件编号的结束地址
    Public SoftAddrFirst As Int32            ' 在BIN文件里, 放XW16Pro固件信息的起始地址
    Public SoftAddrLast As Int32            ' 在BIN文件里, 放XW16Pro固件信息的结束地址

    Public Function LoadConfig() As Boolean
        On Error GoTo Label_ErrSub

        Dim strHexToBinCfgFilePath As String    ' String:

        Dim i4 As Int32
        Dim strHexFileName As String

        strHexToBinCfgFilePath = Application.StartupPath & "\HexToBin_Config.ini"

        ' 清空文本
        For i4 = 0 To 99
            HexFileNames(i4) = ""
        Next i4

        ' 读取配置文件
        For i4 = 0 To 99
            strHexFileName = IniFile.ReadIniFileValue("Config", "HexFileName_" & i4, strHexToBinCfgFilePath)
            ' "Error" is treated as a missing key, and reading stops at the first gap: with keys
            ' _0, _1 and _3, only two names load.
            If strHexFileName = "Error" Then Exit For

            HexFileNames(i4) = strHexFileName
        Next i4

        McuType = IniFile.ReadIniFileValue("Config", "McuSort", strHexToBinCfgFilePath)

        VersionDescription = IniFile.ReadIniFileValue("Config", "VerDescribe", strHexToBinCfgFilePath)
        XW16ProImageName = IniFile.ReadIniFileValue("Config", "XW16Pro_ImageName", strHexToBinCfgFilePath)

        strHexFileName = IniFile.ReadIniFileValue("Config", "ImgNameAddrFir", strHexToBinCfgFilePath)      ' 轩微私有化字符串起始地址
        ' Each address is parsed as hex, so "1FF0" gives 8176; a missing or malformed value
        ' throws, and the handler returns False.
        ImgNameAddrFirst = Convert.ToInt32(strHexFileName, 16)
        strHexFileName = IniFile.ReadIniFileValue("Config", "ImgNameAddrLast", strHexToBinCfgFilePath)     ' 轩微私有化字符串结束地址
        ImgNameAddrLast = Convert.ToInt32(strHexFileName, 16)
        strHexFileName = IniFile.ReadIniFileValue("Config", "ImgNoAddrFir", strHexToBinCfgFilePath)        ' 写入固件编号起始地址
        ImgNoAddrFirst = Convert.ToInt32(strHexFileName, 16)
        strHexFileName = IniFile.ReadIniFileValue("Config", "ImgNoAddrLast", strHexToBinCfgFilePath)       ' 写入固件编号结束地址
        ImgNoAddrLast = Convert.ToInt32(strHexFileName, 16)
        strHexFileName = IniFile.ReadIniFileValue("Config", "SoftAddrFir", strHexToBinCfgFilePath)         ' 写入固件信息起始地址
        SoftAddrFirst = Convert.ToInt32(strHexFileName, 16)
        strHexFileName = IniFile.ReadIniFileValue("Config", "SoftAddrLast", strHexToBinCfgFilePath)        ' 写入固件信息结束地址
        SoftAddrLast = Convert.ToInt32(strHexFileName, 16)

        LoadConfig = True

        Exit Function

Label_ErrSub:
        ShowErrorHint("2024-12-20 9:31:41")
        LoadConfig = False
    End Function

    ' Hex转Bin文件
    Public Function BuildOutputImage() As Boolean
        On Error GoTo Label_ErrSub

        Dim i4 As Int32
        Dim strBinName As String
        Dim strStartByBurn As String        ' IAP的UID
        Dim strUidEndByBinName As String    ' APP的UID
        Dim strIapDateByBinName As String
        Dim strVerInfoByBinName As String
        Dim strAppNameByBinName As String
        Dim strIapNameByBinName As String
        Dim bIapByte(16 - 1) As Byte
        Dim bAppByte(16 - 1) As Byte

        If Not LoadConfig() Then Return False

        ' Every byte starts as &HFF, so any address no HEX record covers keeps that value in the
        ' range copied out later.
        For i4 = 0 To (ImageBuffer.Count - 1)
            ImageBuffer(i4) = &HFF
        Next i4

        ' Files load in list order into the same buffer, so a later file overwrites bytes an
        ' earlier one put at the same address.
        For i4 = 0 To (HexFileNames.Count - 1)
            If HexFileNames(i4) = "" Then
                Exit For
            Else
                If Not LoadHexFile(Application.StartupPath & "\" & HexFileNames(i4)) Then Return False

            End If
        Next i4

        If McuType = "0" Then
            bIapByte(4) = ImageBuffer(&H13FA)
            bIapByte(5) = ImageBuffer(&H13FB)
            ' Six digits are built from two bytes: the high nibble plus 20, the low nibble, then
            ' the second byte with bit 5 cleared. For &H41 and &H35 this gives "24", "01" and
            ' "21", so "240121".
            strStartByBurn = (CInt(bIapByte(4) \ 16) + 20).ToString.PadLeft(2, "0"c)
            strStartByBurn = strStartByBurn & (bIapByte(4) And &HF).ToString.PadLeft(2, "0"c)
            strStartByBurn = strStartByBurn & (bIapByte(5) And &HDF).ToString.PadLeft(2, "0"c)
            bAppByte(6) = ImageBuffer(131066)     ' &H01FFFA地址
            bAppByte(7) = ImageBuffer(131067)     ' &H01FFFB地址
            ' The same six-digit encoding as strStartByBurn, applied to the APP bytes.
            strUidEndByBinName = (CInt(bAppByte(6) \ 16) + 20).ToString.PadLeft(2, "0"c)
            strUidEndByBinName = strUidEndByBinName & (bAppByte(6) And &HF).ToString.PadLeft(2, "0"c)
            strUidEndByBinName = strUidEndByBinName & (bAppByte(7) And &HDF).ToString.PadLeft(2, "0"c)
            strIapDateByBinName = SoftAdjModule.FormatCompileTime(ImageBuffer(5110))                                          ' IAP-Date(8位)
            strVerInfoByBinName = SoftAdjModule.FormatCompileTime(ImageBuffer(131062))                                     ' APP-Date(8位)
            ' Each part is two bytes as hex, higher address first, so both strings have four
            ' characters to compare with the last four of XW16ProImageName.
            Dim strBinTmp As String = RadioMain.ToHexByte(ImageBuffer(5112)) & RadioMain.ToHexByte(ImageBuffer(5111))
            strAppNameByBinName = RadioMain.ToHexByte(ImageBuffer(131064)) & RadioMain.ToHexByte(ImageBuffer(131063))
            ' The last 4 characters of the name are compared: for "ABCDEFGH" it is "EFGH". A
            ' mismatch only warns and the build goes on.
            If strBinTmp <> strAppNameByBinName Or strAppNameByBinName <> Right(XW16ProImageName, 4) Then
                MsgBox("IAP的UID与APP的UID不一样! 2024-12-20 16:33:53", vbCritical, StringTable.Texts(70))
            End If
            strIapNameByBinName = "-" & VersionDescription & "-"
            strIapNameByBinName = strIapNameByBinName & "IAP_" & strStartByBurn
            ' Characters 2–3 and 5–6 of each formatted time are appended.
            strIapNameByBinName = strIapNameByBinName & "_" & Mid(strIapDateByBinName, 2, 2) & Mid(strIapDateByBinName, 5, 2)
            strIapNameByBinName = strIapNameByBinName & "_APP_" & strUidEndByBinName
            strIapNameByBinName = strIapNameByBinName & "_" & Mid(strVerInfoByBinName, 2, 2) & Mid(strVerInfoByBinName, 5, 2)
            ' The name is the image name, the APP digits, the IAP/APP section and the
            ' .V16PY32Config extension.
            strBinName = XW16ProImageName & strUidEndByBinName & strIapNameByBinName & ".V16PY32Config"

            ByteCodec.DeleteFilesByExtension(Application.StartupPath & "\", ".V16PY32Config")
        Else
            ' Other MCU types still produce an output, under a fixed name and digits, after a
            ' warning.
            strBinName = "NameError.V16PY32Config"
            strUidEndByBinName = "241220"
            MsgBox("MCU类型没有处理,请升级程序! 2024-12-20 16:50:38", vbCritical, StringTable.Texts(70))
        End If

        Dim fsePath As String
        Dim bByteCfg() As Byte

        ' The template supplies every output byte that is not overwritten below; if it is missing,
        ' the whole application exits.
        fsePath = Application.StartupPath & "\BurnerDefCfg.xw"  ' 获取默认的轩微文件路径
        If My.Computer.FileSystem.FileExists(fsePath) Then
            bByteCfg = My.Computer.FileSystem.ReadAllBytes(fsePath)
        Else
            MsgBox("出错了, 因为没有默认的轩微文件! 2024-12-21 10:28:10", vbCritical, StringTable.Texts(70))
            Application.Exit()
            Return False
        End If

        Dim bNameByte() As Byte
        Dim i As Int32
        Dim nImgNo As Int32
        ' 写入字符串
        bNameByte = System.Text.Encoding.UTF8.GetBytes(XW16ProImageName & strUidEndByBinName)
        i = ImgNameAddrFirst
        For i4 = 0 To bNameByte.Count - 1
            i = ImgNameAddrFirst + i4
            bByteCfg(i) = bNameByte(i4)
        Next i4
        ' Holds when the byte count equals Last - First + 1, e.g. First &H100, Last &H10B gives 12
        ' bytes. A shorter name only warns; a longer one has overwritten the bytes after the
        ' field, so no file is written.
        If i <> ImgNameAddrLast Then
            MsgBox("HexToBin镜像名称出现异常 2024-12-20 11:08:44", vbCritical, StringTable.Texts(70))
            If i > ImgNameAddrLast Then Return False
        End If

        ' 写入固件编号
        nImgNo = CInt(Val(Mid(XW16ProImageName, 1, 3)))
        bByteCfg(ImgNoAddrFirst + 0) = nImgNo Mod 256
        bByteCfg(ImgNoAddrFirst + 1) = nImgNo \ 256

        ' 写入固件信息
        For i = SoftAddrFirst To SoftAddrLast
            bByteCfg(i) = ImageBuffer(i - SoftAddrFirst)
        Next i

        ' 写入文件
        My.Computer.FileSystem.WriteAllBytes(Application.StartupPath & "\" & strBinName, bByteCfg, False)

        BuildOutputImage = True
        Exit Function

Label_ErrSub:
        ShowErrorHint("2024-12-20 10:38:35")
        BuildOutputImage = False
    End Function

    ' 解析microsoft HEX文件到ImageBuffer
    Public Function LoadHexFile(ByVal strHexFilePath As String) As Boolean
        On Error GoTo Label_ErrSub

        Dim i4 As Int32
        Dim strLine As String
        Dim nLen As Int32
        Dim nSum As Int32
        Dim nType As Byte   ' Type -> nType

        ' 21 bytes fit a record with up to 16 data bytes, plus the count, two address bytes, the
        ' type and the checksum.
        Dim bData(20) As Byte        ' Data -> bData
        Dim bAddr As Int32          ' Addr -> bAddr
        Dim bAppCode, PageSize As Int32

        Dim labLine As String       ' 同时用于: 循环中, 完成的行. 与 出错行

        bAppCode = 0
        bAddr = 0
        labLine = "2024-12-19 19:02:31"
        For Each strLine In System.IO.File.ReadAllLines(strHexFilePath)
            ' Every line, blank ones included, must start with a colon, or the whole file is
            ' rejected.
            If ":" <> Mid(strLine, 1, 1) Then labLine = "2024-12-19 19:02:53" : GoTo Label_ErrSub
            ' This is the number of hex pairs after the colon; an odd trailing character is
            ' dropped.
            nLen = (Len(strLine) - 1) \ 2
            If nLen > (bData.Count) Then labLine = "2024-12-19 20:52:35" : GoTo Label_ErrSub
            For i4 = 0 To nLen - 1
                bData(i4) = Convert.ToInt32(Mid(strLine, 2 + i4 * 2, 2), 16)
            Next i4
            nSum = 0
            For i4 = 0 To nLen - 2
                nSum += bData(i4)
            Next i4
            ' The last byte must bring the sum of all bytes to a multiple of 256: 02 00 00 04 08
            ' 01 sums to 15, so the checksum must be 241 (&HF1).
            If ((256 - nSum Mod 256) Mod 256) <> bData(nLen - 1) Then labLine = "2024-12-19 20:54:49" : GoTo Label_ErrSub

            labLine = "2024-12-19 21:40:10  " & strLine

            nType = bData(3)                  ' Type -> nType
            Select Case nType
                Case &H0                      ' Data
                    ' Data records are rejected until an extended linear address record has set
                    ' bAddr.
                    If bAppCode = 0 Then labLine = "2024-12-19 21:09:08" : GoTo Label_ErrSub
                    ' The record's two address bytes; the buffer index is bAddr plus this value
                    ' plus the byte position.
                    PageSize = ByteCodec.BytesToWord(bData(2), bData(1))
                    If PageSize = 1 Then labLine = "2024-12-19 21:51:14  " & strLine
                    For i4 = 0 To (bData(0) - 1) ' Len -> bData(0)
                        ImageBuffer(bAddr + PageSize + i4) = bData(4 + i4)
                    Next i4
                Case &H1                      ' Ending
                    ' The end record stops parsing, and any lines after it are ignored.
                    Exit For
                Case &H2                      ' SegmentAddr
                    labLine = "2024-12-19 21:24:45" : GoTo Label_ErrSub
                Case &H3                      ' EntryPoint
                    labLine = "2024-12-19 21:25:36" : GoTo Label_ErrSub
                Case &H4                      ' ExtendedLinearAddr
                    bAppCode = 1
                    ' Only an upper word whose high byte is 8 is accepted, and its low byte
                    ' becomes bits 16 to 23, so 08 01 gives bAddr &H10000.
                    If bData(4) <> 8 Then labLine = "2024-12-19 21:06:33" : GoTo Label_ErrSub
                    bAddr = CInt(bData(5)) << 16        ' Portion32Bit << 16
                ' Start linear address records are accepted and have no effect.
                Case &H5                      ' StartLinearAddr
                Case Else
                    labLine = "2024-12-19 21:25:32" : GoTo Label_ErrSub
            End Select

        Next strLine

        Return True
Label_ErrSub:
        ' After a runtime error, such as an index past ImageBuffer, labLine still holds the text
        ' of the record being handled.
        ShowErrorHint(labLine)
        Return False
    End Function

End Module
