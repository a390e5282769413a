' Sets up the serial read/write debug dialog and dumps a range of the shared flash buffer
' gbytMcuFlash to text files as hex. RwComInitOp labels the dialog through RwComShowFace, then
' calls RwComFetchConfig. The caption depends on giComReadWriteFlag, and ShowComDebugInfo adds to
' the message list only while gbShowComDebugFlag is set. Each routine pairs ProgramOptMask_Inc
' with ProgramOptMask_Dec around its work. Both dump routines first rewrite the target file with a
' timestamp header, then append one line per 16 bytes; the line comments differ between the two
' formats.
Imports System.IO.Ports
Imports BrataLio.modMain
Imports BrataLio.modChannel
Imports BrataLio.modSoftFace
Imports BrataLio.modSoftAdj
Imports BrataLio.modMultiMain

' Version 010.000.000 DTD 2014-01-28

Partial Module modRwCom

    '***************************************************************************************************;;
    ' Module Name: modRwCom
    ' Utility Name: 软件调试接口
    ' Edit Record
    ' Time: at 2011-10-18 Chinese Standard Time 15:13:58 version 010.000.000
    ' doing     : Create
    ' Time: at 2014-01-28 Chinese Standard Time 19:13:58 version 010.000.000
    ' doing     : Finish
    '***************************************************************************************************;;

    '==============================================================================================;;
    '参数定义 - PUBLIC

    '串口比特率 - 默认
    Public Const COM_BPS_DEF As Integer = 115200

    '串口比特率 - 38400 bps
    Public Const COM_BPS_38400 As Integer = 38400
    '串口比特率 - 115200 bps
    Public Const COM_BPS_115200 As Integer = 115200
    '串口比特率 - 230400 bps
    Public Const COM_BPS_230400 As Integer = 230400


    '==============================================================================================;;
    '串口类型定义

    '串口类型 - 读
    Public Const COM_READ As Integer = 0
    '串口类型 - 写
    Public Const COM_WRITE As Integer = 1

    '串口读写标志
    Public giComReadWriteFlag As Integer

    '串口通讯接收行分类
    Public giComLineSort As Integer

    '串口数据发送计数
    Public giComTxDatCnt As Integer

    '被动模式
    Public gbPcComRw As Boolean

    '显示串口通讯信息标志
    Public gbShowComDebugFlag As Boolean

    '写FLASH时是否发复位命令
    Public gbWrFlashRst As Boolean
    Public gbWrIapFlag As Boolean

    Public gbComStatus As Boolean

    '发送接收: WRITE<ADDR>.....
    Public giComWriteAddrArr, giComWriteAddrTotal As Integer


    '==============================================================================================;;
    '==================================模块级 - PUBLIC=============================================

    '***************************************************************************************************;;
    ' Function Name: RwComInitOp
    ' Edit Record
    ' Time: at 2012-09-26 Chinese Standard Time 15:57:15 version 010.000.000
    ' doing     : Create
    ' Time: at 2014-01-28 Chinese Standard Time 19:17:36 version 010.000.000
    ' doing     : Finish
    '***************************************************************************************************;;
    Function RwComInitOp() As Boolean

        '==============================================================================================;;
        '流程分支
        ProgramOptMask_Inc()


        '==============================================================================================;;
        '执行过程

        '软件界面显示
        Call RwComShowFace()

        '配置信息获取
        Call RwComFetchConfig()

        '==============================================================================================;;
        '退出处理
        ProgramOptMask_Dec()

        ' Always returns True, so callers cannot detect a failure here.
        RwComInitOp = True

    End Function


    '***************************************************************************************************;;
    ' Function Name: RwComShowFace
    ' Edit Record
    ' Time: at 2014-01-15 Chinese Standard Time 21:36:05 version 010.000.000
    ' doing     : Create
    ' Time: at 2014-01-28 Chinese Standard Time 20:42:04 version 010.000.000
    ' doing     : Finish
    '***************************************************************************************************;;
    Function RwComShowFace() As Boolean

        '==============================================================================================;;
        '流程分支
        ProgramOptMask_Inc()


        '==============================================================================================;;
        '执行过程

        If giComReadWriteFlag = COM_READ Then
            ' COM_READ selects string 1121's sibling 1120 as the caption; any other flag value,
            ' not just COM_WRITE, gets 1121.
            frmRwCom.Text = mstrSoftFace(1120)
        Else
            frmRwCom.Text = mstrSoftFace(1121)
        End If

        frmRwCom.lblRwCom_0.Text = mstrSoftFace(1122)
        frmRwCom.btnRwCom_0.Text = mstrSoftFace(1123)
        frmRwCom.btnRwCom_1.Text = mstrSoftFace(1124)

        '读写进度
        frmRwCom.chkRwCom_2.Text = mstrSoftFace(1138)

        ' Resets the progress bar so a new transfer starts from empty.
        frmRwCom.prgRwCom_0.Value = 0


        ' btnRwCom_2 is shown only for "01A"; "LYCG003" and every other value hide it.
        If gstrMcuSort = "01A" Then
            frmRwCom.btnRwCom_2.Visible = True
        ElseIf gstrMcuSort = "LYCG003" Then
            frmRwCom.btnRwCom_2.Visible = False
        Else
            frmRwCom.btnRwCom_2.Visible = False
        End If

        '==============================================================================================;;
        '退出处理
        ProgramOptMask_Dec()

        RwComShowFace = True

    End Function

    ''' <summary>
    ''' Only brackets the mask counter and returns True; RwComInitOp still calls it after the face
    ''' is drawn.
    ''' </summary>
    Function RwComFetchConfig() As Boolean

        '==============================================================================================;;
        '流程分支
        ProgramOptMask_Inc()


        '==============================================================================================;;
        '退出处理
        ProgramOptMask_Dec()

        RwComFetchConfig = True

    End Function


    '***************************************************************************************************;;
    ' Function Name: ShowComDebugInfo
    ' Edit Record
    ' Time: at 2011-10-16 Chinese Standard Time 21:57:43 version 010.000.000
    ' doing     : Create
    ' Time: at 2013-08-16 Chinese Standard Time 20:27:53 version 010.000.000
    ' doing     : Finish
    '***************************************************************************************************;;
    Function ShowComDebugInfo(ByVal strI As String) As Boolean

        '==============================================================================================;;
        '流程分支
        If gbShowComDebugFlag = True Then

            ' "ClrList" empties the list, but the next line still adds the word "ClrList" as the
            ' first item.
            If strI = "ClrList" Then
                frmRwCom.lstRwCom_0.Items.Clear()
            End If

            frmRwCom.lstRwCom_0.Items.Add(strI)
        End If
        ' Returns True whether or not the flag allowed anything to be shown.
        ShowComDebugInfo = True
    End Function

    Function OutputIapDat() As Boolean

        Dim strF As String
        Dim strL As String
        Dim iByteCnt As Integer
        Dim iLineCnt As Integer

        Dim iSumCnt As Integer

        Dim iProgramAddrS As Integer
        Dim iProgramAddrE As Integer
        Dim iAddr As Integer

        ' Fixed output path; the first write replaces any existing file there.
        strF = "D:\BK4816\IAP_2822.txt"

        ' Fixed range 0xD0 to 0xFFF inclusive is 3888 bytes, which is exactly 243 lines of 16, so
        ' the last line needs no padding.
        iProgramAddrS = &HD0
        iProgramAddrE = &HFFF

        My.Computer.FileSystem.WriteAllText(strF, "    " + Now + vbCrLf + vbCrLf, False)

        iLineCnt = 0
        iAddr = iProgramAddrS
        iSumCnt = 0
        ' Bounds are inclusive, so the byte at iProgramAddrE is written.
        Do While iAddr <= iProgramAddrE

            ' Padding is reset each line and only filled on a short last line.
            Dim strPad As String = ""

            '获取最后一行的字节个数
            If iProgramAddrE - iAddr >= 16 - 1 Then
                iByteCnt = 16
            Else
                ' Example: iAddr = 0xFFA and end 0xFFF gives 0xFFF - 0xFFA + 1 = 6 bytes, and the
                ' loop below adds six spaces for each of the 10 missing slots.
                iByteCnt = iProgramAddrE - iAddr + 1

                Dim kA As Integer
                For kA = iByteCnt To 16 - 1
                    strPad = strPad + "      "
                Next
            End If

            strL = "    DB  "
            Dim kB As Integer
            For kB = 0 To iByteCnt - 1
                strL = strL + "0x" + HexFormat(gbytMcuFlash(iAddr + kB))
                ' No comma after the last byte of a line, as assembler DB lists require.
                If kB < iByteCnt - 1 Then
                    strL = strL + ", "
                End If
            Next


            ' Because iSumCnt starts at 0 and the range starts at 0xD0, iSumCnt + 0xD0 equals
            ' iAddr. Example: iLineCnt 2 shows "0x02 -> 0x00F0 ---- 0x00FF".
            strL = strL + strPad + "    ; 0x" + FormatString_Left(Hex(iLineCnt), "0", 2) + "  -> 0x" + FormatString_Left(Hex(iSumCnt + &HD0), "0", 4) + " ---- 0x" + FormatString_Left(Hex(iSumCnt + &HD0 + iByteCnt - 1), "0", 4)
            strL = strL + vbCrLf

            ' Advancing by iByteCnt makes the loop end right after the short line, since iAddr
            ' then exceeds iProgramAddrE.
            iAddr = iAddr + iByteCnt
            iSumCnt = iSumCnt + iByteCnt
            iLineCnt = iLineCnt + 1

            '输出到文件
            My.Computer.FileSystem.WriteAllText(strF, strL, True)

        Loop

        OutputIapDat = True
    End Function


    Function OutputBufDatToFile() As Boolean

        Dim strF As String
        Dim strL As String
        Dim iByteCnt As Integer
        Dim iLineCnt As Integer

        Dim iSumCnt As Integer

        Dim iProgramAddrS As Integer
        Dim iProgramAddrE As Integer
        Dim iAddr As Integer

        ' Start and end addresses are parsed as hex from the adjust form; non-hex or empty text
        ' makes Convert.ToInt32 throw before the file is touched.
        iProgramAddrS = Convert.ToInt32(frmSoftAdj.txtSoftAdj_0.Text, 16)
        iProgramAddrE = Convert.ToInt32(frmSoftAdj.txtSoftAdj_1.Text, 16)

        ' An empty combo box falls back to a fixed default path.
        strF = frmSoftAdj.cboSoftAdj_25.Text

        If strF = "" Then
            strF = "D:\Item\BK4816\Set\OutputBufToFile.txt"
        End If

        '文件说明
        My.Computer.FileSystem.WriteAllText(strF, "    " + Now + vbCrLf + vbCrLf, False)

        ' Status text is set before the dump and replaced with the success text after it, so an
        ' exception leaves the busy text showing.
        frmSoftAdj.lblSoftAdj_16.Text = "正在处理,请稍候..."

        Call DelayNms(500, 1)

        iLineCnt = 0
        iAddr = iProgramAddrS
        iSumCnt = 0
        Do While iAddr <= iProgramAddrE

            Dim strPad As String = ""

            '获取最后一行的字节个数
            If iProgramAddrE - iAddr >= 16 - 1 Then
                ' Same 16-byte splitting as OutputIapDat: full lines until fewer than 16 bytes
                ' remain.
                iByteCnt = 16
            Else
                iByteCnt = iProgramAddrE - iAddr + 1

                Dim kA As Integer
                For kA = iByteCnt To 16 - 1
                    strPad = strPad + "      "
                Next
            End If

            strL = "    "
            Dim kB As Integer
            For kB = 0 To iByteCnt - 1
                strL = strL + "0x" + HexFormat(gbytMcuFlash(iAddr + kB))
                ' Unlike the DB format, every byte gets a trailing comma, which suits pasting into
                ' a C array initializer.
                strL = strL + ", "
            Next


            ' The comment shows real addresses as 8 hex digits. Example: start 0x1000 gives the
            ' first line "// 0x00001000 -- 0x0000100F".
            strL = strL + strPad + "    // 0x" + FormatString_Left(Hex(iAddr), "0", 8) + " -- 0x" + FormatString_Left(Hex(iAddr + iByteCnt - 1), "0", 8)
            strL = strL + vbCrLf

            iAddr = iAddr + iByteCnt
            ' iSumCnt and iLineCnt are counted here but are not used in this format's output.
            iSumCnt = iSumCnt + iByteCnt
            iLineCnt = iLineCnt + 1

            '输出到文件
            My.Computer.FileSystem.WriteAllText(strF, strL, True)

        Loop

        ' Reached only if every append succeeded.
        frmSoftAdj.lblSoftAdj_16.Text = "输出成功!"

        OutputBufDatToFile = True
    End Function

End Module
