' Keeps the device's font-library choice and writes it to the device. LoadFontSort turns the
' "DefChsChtFont" INI value into exactly one checked radio button on frmAdj4816.
' GetSelectedFontSort reads the checked button back as a sort code, and GetFontDisplayName and
' GetFontFileName map that code to label text and a file name. WriteSelectedFont passes the code
' to WriteFontData, which loads the font address range from the INI, checks the file, the buffer
' and the data, then opens the serial port and writes the temporary flash range. Option Compare
' Text makes every code comparison here case-insensitive, so "chs_16" matches "Chs_16".
Option Compare Text

Module FontManager
    Public FontUpdatePending As Boolean

    Public Function ShowUpdateStatus(strOpStatus As String) As Boolean
        ' On the normal path the function returns before the label; only a runtime error reaches
        ' it, shows the code and returns False.
        On Error GoTo Label_ErrSub

        frmUpdateChsZimo.TitleLabel.Text = strOpStatus

        Return True
Label_ErrSub:
        ShowErr("260903_085208")
        Return False
    End Function

    Public Function LoadFontSort() As String
        On Error GoTo Label_ErrSub
        Dim strOpt As String
        ' 读取配置文件Cfg的相关参数
        frmAdj4816.radSs_ChsFont_16.Checked = False
        frmAdj4816.radSs_ChtFont_16.Checked = False
        frmAdj4816.radSs_ChsFont_14.Checked = False
        frmAdj4816.radSs_ChtFont_14.Checked = False
        frmAdj4816.radSs_ChsFont_24.Checked = False
        frmAdj4816.radSs_ChtFont_24.Checked = False
        strOpt = ReadIni("Soft_Cfg", "DefChsChtFont")
        If strOpt = "Chs_16" Then
            frmAdj4816.radSs_ChsFont_16.Checked = True
            Return "Chs_16"
        ElseIf strOpt = "Cht_16" Then
            frmAdj4816.radSs_ChtFont_16.Checked = True
            Return "Cht_16"
        ElseIf strOpt = "Chs_14" Then
            frmAdj4816.radSs_ChsFont_14.Checked = True
            Return "Chs_14"
        ElseIf strOpt = "Cht_14" Then
            frmAdj4816.radSs_ChtFont_14.Checked = True
            Return "Cht_14"
        ElseIf strOpt = "Chs_24" Then
            frmAdj4816.radSs_ChsFont_24.Checked = True
            Return "Chs_24"
        ElseIf strOpt = "Cht_24" Then
            frmAdj4816.radSs_ChtFont_24.Checked = True
            Return "Cht_24"
        Else
            frmAdj4816.radSs_ChsFont_16.Checked = True
            Return "Chs_16"
        End If
Label_ErrSub:
        ShowErr("260903_085355")
        Return "Chs_16"
    End Function

    Public Function GetSelectedFontSort() As String
        On Error GoTo Label_ErrSub
        Dim strFontSort As String
        strFontSort = ""

        ' Buttons are tested in this fixed order and the first checked one wins; with none checked
        ' the result stays "", which WriteSelectedFont treats as no selection.
        If frmAdj4816.radSs_ChsFont_16.Checked Then
            strFontSort = "Chs_16"
        ElseIf frmAdj4816.radSs_ChtFont_16.Checked Then
            strFontSort = "Cht_16"
        ElseIf frmAdj4816.radSs_ChsFont_14.Checked Then
            strFontSort = "Chs_14"
        ElseIf frmAdj4816.radSs_ChtFont_14.Checked Then
            strFontSort = "Cht_14"
        ElseIf frmAdj4816.radSs_ChsFont_24.Checked Then
            strFontSort = "Chs_24"
        ElseIf frmAdj4816.radSs_ChtFont_24.Checked Then
            strFontSort = "Cht_24"
        End If

        Return strFontSort
Label_ErrSub:
        ShowErr("260903_085425")
        Return ""
    End Function

    Public Function GetFontDisplayName(ByVal strFontSort As String) As String
        On Error GoTo Label_ErrSub
        If strFontSort = "Chs_16" Then
            Return mstrSoftFace(1355)      ' "简体字库16"
        ElseIf strFontSort = "Cht_16" Then
            Return mstrSoftFace(1356)      ' "繁体字库16"
        ElseIf strFontSort = "Chs_14" Then
            Return mstrSoftFace(1357)      ' "简体字库14"
        ElseIf strFontSort = "Cht_14" Then
            Return mstrSoftFace(1358)      ' "繁体字库14"
        ElseIf strFontSort = "Chs_24" Then
            Return mstrSoftFace(1359)      ' "简体字库24"
        ElseIf strFontSort = "Cht_24" Then
            Return mstrSoftFace(1360)      ' "繁体字库24"
        End If
        Return ""
Label_ErrSub:
        ShowErr("260903_085427")
        Return ""
    End Function

    ' 显示字库类型, 在状态栏上
    Public Function RefreshFontLabel() As Boolean
        On Error GoTo Label_ErrSub
        Dim strzk As String ' 描述-字库
        ' Text 1592, the port name and the baud rate, joined by one and then three spaces.
        strzk = mstrSoftFace(1592) & " " & gstrPortName & "   " & giComBps

        ShowUpdateStatus(strzk)
        ' 显示-字库类型
        frmUpdateChsZimo.FontTypeLabel.Text = GetFontDisplayName(GetSelectedFontSort)

        Return True
Label_ErrSub:
        ShowErr("260903_093508")
        Return False
    End Function

    ''' <summary>
    ''' Chs_16 and any unknown sort map to "norlabex.bin"; "" comes only from the error path.
    ''' </summary>
    Public Function GetFontFileName(ByVal strFontSort As String) As String
        On Error GoTo Label_ErrSub
        ' 用于不同风格的字库
        If strFontSort = "Cht_16" Then
            Return "TORDAVIK_FT.lll"
        ElseIf strFontSort = "Chs_14" Then
            Return "TORDAVIK_Chs_1414.lll"
        ElseIf strFontSort = "Cht_14" Then
            Return "TORDAVIK_Cht_1414.lll"
        ElseIf strFontSort = "Chs_24" Then
            Return "TORDAVIK_Chs_2424.lll"
        ElseIf strFontSort = "Cht_24" Then
            Return "TORDAVIK_Cht_2424.lll"
        End If
        Return "norlabex.bin"
Label_ErrSub:
        ShowErr("260903_100101")
        Return ""
    End Function

    Public Function IsFontDataEmpty() As Boolean
        On Error GoTo Label_ErrSub
        Dim i4 As Int32
        ' Both ends are inclusive and come from the globals that WriteFontData sets just before
        ' the call; if the first address is above the last, the loop does nothing and the data
        ' counts as empty.
        For i4 = giADDR_FIR_ZM_UNICODE To giADDR_LAST_ZM_UNICODE
            ' Indexes below MCU_FLASH_CNT are read from gbytMcuFlash, and the rest from
            ' gbytMcuFlash_Extern with the same index.
            If (i4 < MCU_FLASH_CNT) Then
                ' Flash
                If gbytMcuFlash(i4) <> &H0 Then Return False
            Else
                ' 升级内存
                If gbytMcuFlash_Extern(i4) <> &H0 Then Return False
            End If
        Next i4
        ' 如果数据有一个不为0,则返回False
        Return True
Label_ErrSub:
        ShowErr("260903_100102")
        ' An error is reported as empty data, so WriteFontData stops instead of writing.
        Return True
    End Function


    Public Function WriteSelectedFont() As Boolean
        On Error GoTo Label_ErrSub
        ' 不进行判断,有就直接写字库,没有就算了.
        Dim strChsChtFontSort As String

        ' 选择字库文件
        strChsChtFontSort = GetSelectedFontSort()

        If strChsChtFontSort = "" Then
            ShowUpdateStatus("没有选中字库!")
            Return False
        Else
            Return WriteFontData(strChsChtFontSort)
        End If

Label_ErrSub:
        ShowErr("260903_093618")
        Return False
    End Function

    Public Function WriteFontData(ByVal strChsChtFontSort As String) As Boolean
        On Error GoTo Label_ErrSub

        Dim bFuncSta As Boolean
        Dim nAddrFir As Int32
        Dim nAddrLast As Int32
        Dim strAddr As String
        Dim strFontFileName As String
        Dim labLine As String

        strAddr = ReadIni("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_FIR")
        ' The value must be exactly eight characters and is read as hex, so "0001A000" gives
        ' 106496; any other length leaves with the default False and no status message.
        If Len(strAddr) = 8 Then nAddrFir = Val("&H" & strAddr) Else Exit Function
        strAddr = ReadIni("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_LAST")
        If Len(strAddr) = 8 Then nAddrLast = Val("&H" & strAddr) Else Exit Function
        ' These are stored globally before IsFontDataEmpty runs, because that scan reads these two
        ' globals.
        giADDR_FIR_ZM_UNICODE = nAddrFir
        giADDR_LAST_ZM_UNICODE = nAddrLast

        ' labLine records the last stage reached, so the error report shows where a failure
        ' happened.
        labLine = "Err:1"
        strFontFileName = GetFontFileName(strChsChtFontSort)
        ' Only the file's presence is checked here; a missing file stops the write before the
        ' device or the port is touched.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & strFontFileName) = False Then ShowUpdateStatus("字模文件不存在: " & strFontFileName) : Return False
        RdWrGrpAddrOp_ClrBuf()
        SelectDevice(1)

        labLine = "Err:2"
        ' A zero total means no write address is set, so there would be nothing to write.
        If RdWrGrpAddrOp_GetRdWrTotalAddr() = 0 Then ShowUpdateStatus("字模的写入地址未设置!") : Return False
        labLine = "Err:3"
        If IsFontDataEmpty() Then ShowUpdateStatus("字模数据为空,不写入!") : Return False

        labLine = "Err:4"
        ShowUpdateStatus("正在连接,请稍候...")
        ' 尝试打开串口
        If SetReady() = False Then
            ShowUpdateStatus("打开串口失败!")
            Return False
        End If
        labLine = "Err:6"
        ' A successful SetReady is not taken to mean the port is open; the port is opened here
        ' only if it is still closed.
        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                ShowUpdateStatus("打开串口失败!")
                Return False
            End If
        End If
        ' The flash write runs only if the connect call with 500 succeeds; a failed connect shows
        ' the same failure text as a failed write.
        bFuncSta = ComLeadConnect(500)
        If bFuncSta = True Then
            bFuncSta = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
        End If

        If bFuncSta = False Then
            ShowUpdateStatus("写入字模:失败!")
        Else
            ShowUpdateStatus("写入字模:成功!")
        End If
        ' After a short delay the port is closed on both success and failure, and the error path
        ' below closes it too.
        DelayNms(250, 1)
        ClosePort()
        Return bFuncSta
Label_ErrSub:
        ShowErr("260903_090331 " & labLine)
        ClosePort()
        Return False
    End Function

End Module
