' Builds a programmer image file from one or more Intel HEX files. HexToBin_HexConvBinOp loads
' settings through HexToBin_FetchParaCfg, fills the shared 512 KiB buffer with &HFF, and has
' HexToBin_ExtractHexFileDat merge each listed HEX file into it. For McuSort "0", date,
' compile-time and UID bytes at fixed buffer offsets form the output name. A fresh copy of
' BurnerDefCfg.xw is then patched with the image name, a 16-bit number and the software bytes, and
' written beside the program. Option Compare Text makes string comparisons in this file ignore
' case, including the UID check and the "Error" test.
Option Compare Text

Imports System.IO

Module modHexToBin

    Public Const HEX_FILE_NAME_CNT As Integer = 100

    Public gstrHexToBin_McuSort As String           '芯片的种类 "0"==代表 V16PY32Config

    Public gstrHexToBin_VerDescribe As String       '版本描述

    Public gstrHexToBin_XW16Pro_ImageName As String   '影像名称以后当作版本来用

    Public giHexToBin_ImgNameAddrFir As Integer     '编译获取
    Public giHexToBin_ImgNameAddrLast As Integer    '编译获取
    Public giHexToBin_SoftAddrFir As Integer        '编译获取
    Public giHexToBin_SoftAddrLast As Integer       '编译获取

    Public giHexToBin_ImgNoAddrFir As Integer       '编译获取
    Public giHexToBin_ImgNoAddrLast As Integer      '编译获取

    ''' <summary>
    ''' Index = HEX address minus &amp;H08000000. The extended address record must have &amp;H08 as
    ''' its high byte, and its low byte selects a 64 KiB page, so pages 0 to 7 fit. A higher page
    ''' raises an index error, which lands in the extraction handler.
    ''' </summary>
    Public arrgbytHexToBin_BinFileBuf(524287) As Byte
    Public arrgstrHexToBin_HexFileName(HEX_FILE_NAME_CNT - 1) As String

    Public Function HexToBin_FetchParaCfg() As Boolean

        On Error GoTo HexToBin_FetchParaCfg_Error

        Dim strCfgVar As String

        Dim strCfgPath As String = Application.StartupPath & "\HexToBin_Config.ini"

        ' The list is cleared first so a list shorter than on a previous call leaves no stale
        ' names behind.
        For i As Integer = 0 To HEX_FILE_NAME_CNT - 1
            arrgstrHexToBin_HexFileName(i) = ""
        Next

        For i As Integer = 0 To HEX_FILE_NAME_CNT - 1
            ' Keys are read from HexFileName_0 upward, and the list stops at the first key for
            ' which ReadCfgPathIni returns "Error". A gap in the numbering therefore hides every
            ' later file.
            strCfgVar = ReadCfgPathIni("Config", "HexFileName_" & i, strCfgPath)
            If strCfgVar = "Error" Then
                Exit For
            End If
            arrgstrHexToBin_HexFileName(i) = strCfgVar
        Next

        gstrHexToBin_McuSort = ReadCfgPathIni("Config", "McuSort", strCfgPath)

        gstrHexToBin_VerDescribe = ReadCfgPathIni("Config", "VerDescribe", strCfgPath)
        gstrHexToBin_XW16Pro_ImageName = ReadCfgPathIni("Config", "XW16Pro_ImageName", strCfgPath)

        strCfgVar = ReadCfgPathIni("Config", "ImgNameAddrFir", strCfgPath)
        ' Addresses are hex text. A missing or non-hex value makes Convert.ToInt32 throw, and the
        ' handler reports it and returns False.
        giHexToBin_ImgNameAddrFir = Convert.ToInt32(strCfgVar, 16)
        strCfgVar = ReadCfgPathIni("Config", "ImgNameAddrLast", strCfgPath)
        giHexToBin_ImgNameAddrLast = Convert.ToInt32(strCfgVar, 16)

        strCfgVar = ReadCfgPathIni("Config", "ImgNoAddrFir", strCfgPath)
        giHexToBin_ImgNoAddrFir = Convert.ToInt32(strCfgVar, 16)
        strCfgVar = ReadCfgPathIni("Config", "ImgNoAddrLast", strCfgPath)
        giHexToBin_ImgNoAddrLast = Convert.ToInt32(strCfgVar, 16)

        strCfgVar = ReadCfgPathIni("Config", "SoftAddrFir", strCfgPath)
        giHexToBin_SoftAddrFir = Convert.ToInt32(strCfgVar, 16)
        strCfgVar = ReadCfgPathIni("Config", "SoftAddrLast", strCfgPath)
        giHexToBin_SoftAddrLast = Convert.ToInt32(strCfgVar, 16)

        Return True

HexToBin_FetchParaCfg_Error:
        ShowErr("2024-12-20 9:31:41")
        Return False

    End Function


    ''' <summary>
    ''' 对于自动加的版本号单独处理, 对于其他部分, 比如拷贝文件，删除文件，其他部分处理不管
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Function HexToBin_HexConvBinOp() As Boolean

        Dim i As Integer, j As Integer, iMod As Integer
        Dim strVerDescribe As String
        Dim str_BinFileVer As String
        Dim strBinFilePath As String

        Dim arrgbytDeltaHwVer(15) As Byte                   'IAP的版本日期
        Dim arrgbytHwVerDescribeStr(15) As Byte             'APP的版本日期

        Dim arrB() As Byte

        On Error GoTo HexToBin_HexConvBinOp_Error

        If Not HexToBin_FetchParaCfg() Then Return False '先获取配置的数据

        '将缓冲全部赋值为0xff
        For Position As Integer = 0 To UBound(arrgbytHexToBin_BinFileBuf)
            ' Bytes that no HEX record covers stay &HFF, and a later file overwrites an earlier
            ' one where their addresses overlap.
            arrgbytHexToBin_BinFileBuf(Position) = &HFF
        Next

        '提取hex文件的数据
        For i = 0 To 99
            If arrgstrHexToBin_HexFileName(i) = "" Then
                Exit For
            Else
                If Not HexToBin_ExtractHexFileDat(Application.StartupPath & "\" & arrgstrHexToBin_HexFileName(i)) Then Return False
            End If
        Next

        If gstrHexToBin_McuSort = "0" Then

            '版本日期: byte[4]高半字节加20为年, 低半字节为月, byte[5]去掉bit5为日
            arrgbytDeltaHwVer(4) = arrgbytHexToBin_BinFileBuf(5114)
            arrgbytDeltaHwVer(5) = arrgbytHexToBin_BinFileBuf(5115)
            strVerDescribe = (arrgbytDeltaHwVer(4) \ 16 + &H14).ToString.PadLeft(2, "0"c)
            strVerDescribe = strVerDescribe + CByte(arrgbytDeltaHwVer(4) And &HF).ToString.PadLeft(2, "0"c)
            strVerDescribe = strVerDescribe + CByte(arrgbytDeltaHwVer(5) And &HDF).ToString.PadLeft(2, "0"c)

            arrgbytHwVerDescribeStr(6) = arrgbytHexToBin_BinFileBuf(131066)
            arrgbytHwVerDescribeStr(7) = arrgbytHexToBin_BinFileBuf(131067)
            str_BinFileVer = ((arrgbytHwVerDescribeStr(6) \ 16) + &H14).ToString.PadLeft(2, "0"c)
            str_BinFileVer = str_BinFileVer + CByte(arrgbytHwVerDescribeStr(6) And &HF).ToString.PadLeft(2, "0"c)
            str_BinFileVer = str_BinFileVer + CByte(arrgbytHwVerDescribeStr(7) And &HDF).ToString.PadLeft(2, "0"c)

            Dim strIAP_CompileTime As String, strAPP_CompileTime As String
            Dim strIAP_UidStr As String
            Dim strAPP_UidStr As String
            strIAP_CompileTime = CompileTimeToHourMinute(arrgbytHexToBin_BinFileBuf(5110))
            strAPP_CompileTime = CompileTimeToHourMinute(arrgbytHexToBin_BinFileBuf(131062))
            ' The high byte comes first: &H12 at 5112 and &H34 at 5111 give "1234".
            strIAP_UidStr = HexFormat(arrgbytHexToBin_BinFileBuf(5112)) & HexFormat(arrgbytHexToBin_BinFileBuf(5111))
            strAPP_UidStr = HexFormat(arrgbytHexToBin_BinFileBuf(131064)) & HexFormat(arrgbytHexToBin_BinFileBuf(131063))

            ' The last four characters of the name are compared. For a 10-character name it
            ' compares characters 7 to 10. A mismatch only warns, and the build goes on.
            If (strIAP_UidStr <> strAPP_UidStr) Or (strAPP_UidStr <> Right(gstrHexToBin_XW16Pro_ImageName, 4)) Then
                MsgBox("IAP的UID与APP的UID不一样! 2024-12-20 16:33:53", vbCritical, mstrSoftFace(70))
            End If

            '生成目标影像名称, 为兼容我们自己写的名称, 我们自己写的名称包含了版本号
            strBinFilePath = "-" & gstrHexToBin_VerDescribe & "-"
            strBinFilePath = strBinFilePath & "IAP_" & strVerDescribe
            strBinFilePath = strBinFilePath & "_" & Mid(strIAP_CompileTime, 2, 2) & Mid(strIAP_CompileTime, 5, 2)
            strBinFilePath = strBinFilePath & "_APP_" & str_BinFileVer
            strBinFilePath = strBinFilePath & "_" & Mid(strAPP_CompileTime, 2, 2) & Mid(strAPP_CompileTime, 5, 2)

            '拼接目标文件的名称
            strBinFilePath = gstrHexToBin_XW16Pro_ImageName & str_BinFileVer & strBinFilePath & ".V16PY32Config"

            ' Older .V16PY32Config files beside the program are deleted before the new one is
            ' written; the other McuSort branch deletes nothing.
            DelFileBySuffix(Application.StartupPath & "\", ".V16PY32Config")

        Else
            ' Execution continues after the warning and writes a file under this fixed name.
            strBinFilePath = "NameError.V16PY32Config"
            str_BinFileVer = "241220"
            MsgBox("MCU类型没有处理,请升级程序! 2024-12-20 16:50:38", vbCritical, mstrSoftFace(70))
        End If

        '首选读取BIN文件的数据
        Dim binFilePath As String
        Dim btLocalBurnerDefCfg() As Byte

        binFilePath = Application.StartupPath & "\BurnerDefCfg.xw"  '通过检测这个文件必须存在
        If My.Computer.FileSystem.FileExists(binFilePath) Then     '检测这个bin文件是否存在，如果存在就读取这个文件
            btLocalBurnerDefCfg = My.Computer.FileSystem.ReadAllBytes(binFilePath)  '将文件的所有数据读取到这个数组中
        Else
            ' Without the template there is nothing to patch, so after the message End stops the
            ' whole application instead of returning False.
            MsgBox("出错了, 因为没有默认的轩微文件! 2024-12-21 10:28:10", vbCritical, mstrSoftFace(70))
            End
        End If

        '修改bin文件的名称和离线升级的固件号码使其能在 软件脱机下载中使用
        arrB = System.Text.Encoding.UTF8.GetBytes(gstrHexToBin_XW16Pro_ImageName & str_BinFileVer)
        ' i is set before the loop so that an empty name, which skips the loop, leaves i at Fir
        ' for the length test. The name is UTF-8, so a non-ASCII character takes more than one
        ' byte.
        i = giHexToBin_ImgNameAddrFir   '准备写入名称的地址, 为硬件地址
        For j = 0 To UBound(arrB)
            i = giHexToBin_ImgNameAddrFir + j
            btLocalBurnerDefCfg(i) = arrB(j)
        Next
        ' After the loop, i is the address of the last byte written. The UTF-8 name must fill Fir
        ' to Last exactly, e.g. 0x100 to 0x10F is 16 bytes. A shorter name only warns; a longer
        ' one has overwritten the bytes after the field, so no image is written.
        If i <> giHexToBin_ImgNameAddrLast Then
            MsgBox("HexToBin镜像名称出现异常 2024-12-20 11:08:44", vbCritical, mstrSoftFace(70))
            If i > giHexToBin_ImgNameAddrLast Then Return False
        End If

        '小端模式 硬件地址是小的优先写入LSB, 大的后写入MSB
        iMod = CInt(Mid(gstrHexToBin_XW16Pro_ImageName, 1, 3))

        ' The first three characters of the image name must be a number. "300..." gives 300,
        ' stored as &H2C then &H01. Non-numeric text throws and goes to the handler.
        btLocalBurnerDefCfg(giHexToBin_ImgNoAddrFir + 0) = iMod Mod 256     'LSB 
        btLocalBurnerDefCfg(giHexToBin_ImgNoAddrFir + 1) = iMod \ 256       'MSB

        '拷贝软件数据
        For i = giHexToBin_SoftAddrFir To giHexToBin_SoftAddrLast
            ' Buffer index 0 lands at SoftAddrFir, so Last - Fir + 1 bytes are copied and the
            ' template must reach SoftAddrLast. The template is read again on each call, so
            ' patches never build up across calls.
            btLocalBurnerDefCfg(i) = arrgbytHexToBin_BinFileBuf(i - giHexToBin_SoftAddrFir)
        Next

        ' False overwrites any file with the same name.
        My.Computer.FileSystem.WriteAllBytes(Application.StartupPath & "\" & strBinFilePath, btLocalBurnerDefCfg, False)

        Return True


        '错误处理程序
HexToBin_HexConvBinOp_Error:
        ShowErr("2024-12-20 10:38:35")
        Return False

    End Function

    Public Function HexToBin_ExtractHexFileDat(ByVal strHexFilePath As String) As Boolean

        ' A record with up to 16 data bytes fits the 21-byte buffer: count, two address bytes,
        ' type, data and checksum.
        Dim iForCnt As Integer, i As Integer, arrgbytHexSplitBuf(20) As Byte
        Dim bykRecdTyp As Byte
        Dim iCalSum As Integer
        Dim iDatLnCnt As Integer
        Dim iMod As Integer

        On Error GoTo HexToBin_ExtractHexFileDat_Error

        Dim bolHexAddrExt As Boolean: bolHexAddrExt = False '因为是读第一行数据, 所以这个变量一定要有
        Dim iLineCnt As Integer = 0
        ' strLstOpSuperData names the step last reached, and the handler passes it to ShowErr.
        ' After the checksum check it also carries the current line.
        Dim strLstOpSuperData As String = "2024-12-19 19:02:31"
        '循环合并
        For Each strHexLine As String In System.IO.File.ReadAllLines(strHexFilePath)

            '取每行的第一个字符判断是不是":", 符合才继续处理
            '不符合，就报错，解析有问题
            If Mid(strHexLine, 1, 1) <> ":" Then
                strLstOpSuperData = "2024-12-19 19:02:53"
                GoTo HexToBin_ExtractHexFileDat_Error
            End If

            '一行开头的:符合,说明数据可能有效
            '获取长度
            iDatLnCnt = (Len(strHexLine) - 1) \ 2      '获取

            If iDatLnCnt > UBound(arrgbytHexSplitBuf) + 1 Then  '传过来字符串的长度与定义的字符串不匹配
                strLstOpSuperData = "2024-12-19 20:52:35"
                GoTo HexToBin_ExtractHexFileDat_Error
            End If

            '获取所有值
            For iForCnt = 0 To iDatLnCnt - 1
                arrgbytHexSplitBuf(iForCnt) = Convert.ToInt32(Mid(strHexLine, 2 + iForCnt * 2, 2), 16)
            Next

            '累加获取校验值
            iCalSum = 0
            For iForCnt = 0 To iDatLnCnt - 2
                iCalSum = iCalSum + arrgbytHexSplitBuf(iForCnt)
            Next

            '判断校验值是否正确
            If ((256 - (iCalSum Mod 256)) Mod 256) <> arrgbytHexSplitBuf(iDatLnCnt - 1) Then

                strLstOpSuperData = "2024-12-19 20:54:49"
                GoTo HexToBin_ExtractHexFileDat_Error
            End If


            strLstOpSuperData = "2024-12-19 21:40:10" & "  " & strHexLine

            ' Type 1 ends the file and later lines are ignored. Type 5 is accepted and skipped,
            ' while types 2 and 3 and any other value are rejected.
            bykRecdTyp = arrgbytHexSplitBuf(3)

            If bykRecdTyp = 0 Then
                ' A data record before any type-4 record is rejected because its page would be
                ' unknown.
                If Not bolHexAddrExt Then
                    strLstOpSuperData = "2024-12-19 21:09:08"
                    GoTo HexToBin_ExtractHexFileDat_Error
                End If

                '16位地址, 产生正确偏移地址
                iMod = TwoU8DatToU16(arrgbytHexSplitBuf(2), arrgbytHexSplitBuf(1))
                If iMod = 1 Then
                    strLstOpSuperData = "2024-12-19 21:51:14" & "  " & strHexLine
                End If

                '获取数据长度进行拷贝数据
                For i = 0 To arrgbytHexSplitBuf(0) - 1
                    ' Target index = page shifted left 16 plus the 16-bit offset; with page 1 and
                    ' offset &H2000 the bytes land at &H12000.
                    arrgbytHexToBin_BinFileBuf(iLineCnt + iMod + i) = arrgbytHexSplitBuf(4 + i)
                Next

            ElseIf bykRecdTyp = 1 Then
                '文件结束地址 正常进行
                Exit For
            ElseIf bykRecdTyp = 2 Then
                '扩展段地址 异常 认为是不正常的
                strLstOpSuperData = "2024-12-19 21:24:45"
                GoTo HexToBin_ExtractHexFileDat_Error
            ElseIf bykRecdTyp = 3 Then
                strLstOpSuperData = "2024-12-19 21:25:36"
                GoTo HexToBin_ExtractHexFileDat_Error
            ElseIf bykRecdTyp = 4 Then
                '扩展地址 正常   STM32L431 这个包括8位, CH533是4位
                bolHexAddrExt = True
                ' Only upper address words of the form &H08xx are accepted, and the xx byte
                ' becomes the page.
                If arrgbytHexSplitBuf(4) <> 8 Then
                    strLstOpSuperData = "2024-12-19 21:06:33"
                    GoTo HexToBin_ExtractHexFileDat_Error
                End If
                iLineCnt = CInt(arrgbytHexSplitBuf(5)) << 16
            ElseIf bykRecdTyp = 5 Then
                '开始线性地址 正常   按理不会出现, MDK没有设置对这个文件的处理
            Else
                strLstOpSuperData = "2024-12-19 21:25:32"
                GoTo HexToBin_ExtractHexFileDat_Error
            End If
        Next

        Return True
        '错误处理程序
HexToBin_ExtractHexFileDat_Error:
        ShowErr(strLstOpSuperData)
        Return False
    End Function

End Module
