Option Strict Off
Option Explicit On
''' <summary>
''' The adjust window's buttons (port, open file, model) and the write buttons of the data tools
''' that share them: frmDatOp, frmIconOp and frmWriteHzZm.
''' </summary>
Module modAdjMode

    '串口按钮: 选择串口和波特率
    Public Function FrmAdjMode_Btn4_Port() As Boolean
        On Error GoTo FrmAdjMode_Btn4_Port_Err

        frmSetting.ShowDialog()
        frmAdjMode.btnAdjMode_4.Text = gstrPortName & "  " & giComBps
        Return True

FrmAdjMode_Btn4_Port_Err:
        ShowErr("modAdjMode->FrmAdjMode_Btn4_Port")
        Return False
    End Function

    '打开文件按钮
    Public Function FrmAdjMode_Btn2_OpenFile() As Boolean
        On Error GoTo FrmAdjMode_Btn2_OpenFile_Err

        Return DpmrOpenFile("")

FrmAdjMode_Btn2_OpenFile_Err:
        ShowErr("modAdjMode->FrmAdjMode_Btn2_OpenFile")
        Return False
    End Function

    '选择机型: 机型取 gi_RADIO_MODEL, 文件过滤跟随机型, 如 giModel 3 为 Dat(*.la3)|*.la3
    Public Function AdjModeSelModel() As Boolean
        On Error GoTo AdjModeSelModel_Err

        Call SetSoftModel(gi_RADIO_MODEL)
        gstrAdjFilterFile = "Dat(*.la" & giModel & ")|*.la" & giModel
        Return True

AdjModeSelModel_Err:
        ShowErr("modAdjMode->AdjModeSelModel")
        Return False
    End Function

    ''' <summary>
    ''' Lets the user pick a folder for txtBox, keeps it (ending in "\") in the ini under strKey.
    ''' </summary>
    Private Function DatOp_FetchDir(ByVal txtBox As TextBox, ByVal strKey As String) As Boolean
        Dim dlgFolder As New FolderBrowserDialog
        Dim strDir As String

        dlgFolder.SelectedPath = txtBox.Text
        If dlgFolder.ShowDialog() <> DialogResult.OK Then
            Return False
        End If
        strDir = dlgFolder.SelectedPath
        If Right(strDir, 1) <> "\" Then strDir = strDir & "\"
        txtBox.Text = strDir
        WriteIni("Config", strKey, strDir)
        Return True
    End Function

    '图标文件路径
    Public Function DatOp_FetchIconFilePath() As Boolean
        On Error GoTo DatOp_FetchIconFilePath_Err

        Return DatOp_FetchDir(frmDatOp.txtDatOp_1, "IconDatDir")

DatOp_FetchIconFilePath_Err:
        ShowErr("modAdjMode->DatOp_FetchIconFilePath")
        Return False
    End Function

    '语音合成文件路径(固定)
    Public Function DatOp_FetchSpeechSynFilePath() As Boolean
        On Error GoTo DatOp_FetchSpeechSynFilePath_Err

        Return DatOp_FetchDir(frmDatOp.txtDatOp_2, "SpeechSynDir")

DatOp_FetchSpeechSynFilePath_Err:
        ShowErr("modAdjMode->DatOp_FetchSpeechSynFilePath")
        Return False
    End Function

    '语音合成文件路径(可变)
    Public Function DatOp_FetchSpeechSynFilePath_Var() As Boolean
        On Error GoTo DatOp_FetchSpeechSynFilePath_Var_Err

        Return DatOp_FetchDir(frmDatOp.txtDatOp_6, "SpeechSynDir_Var")

DatOp_FetchSpeechSynFilePath_Var_Err:
        ShowErr("modAdjMode->DatOp_FetchSpeechSynFilePath_Var")
        Return False
    End Function

    '图标转化为数据: 图标文件装入缓冲区, 并登记其地址段, 由 WrDatInterface 写入
    Public Function DatOp_IconToDat() As Boolean
        On Error GoTo DatOp_IconToDat_Err

        RdWrGrpAddrOp_ClrBuf()
        Return IconToDat_SetAddr(frmDatOp.txtDatOp_1.Text)

DatOp_IconToDat_Err:
        ShowErr("modAdjMode->DatOp_IconToDat")
        Return False
    End Function

    '数据写入到对讲机: 写已登记的地址段, 没有登记时写图标区
    Public Function WrDatInterface() As Boolean
        On Error GoTo WrDatInterface_Err

        Dim bRet As Boolean
        bRet = WriteFlash(giADDR_FIR_ICON_IMAGE, giADDR_LAST_ICON_IMAGE)
        RdWrGrpAddrOp_ClrBuf()
        Return bRet

WrDatInterface_Err:
        ShowErr("modAdjMode->WrDatInterface")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    '图标数据写入到对讲机
    Public Function WrIconInterface() As Boolean
        On Error GoTo WrIconInterface_Err

        Dim bRet As Boolean
        RdWrGrpAddrOp_ClrBuf()
        bRet = WriteFlash(giADDR_FIR_ICON_IMAGE, giADDR_LAST_ICON_IMAGE)
        If bRet = True Then
            frmIconOp.lblIconOp_0.Text = "写入成功!"
        Else
            frmIconOp.lblIconOp_0.Text = "写入失败!"
        End If
        Return bRet

WrIconInterface_Err:
        ShowErr("modAdjMode->WrIconInterface")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    '写16x16汉字字模: chkAdjMode_23 选中时写
    Public Function WrChsZm1616() As Boolean
        On Error GoTo WrChsZm1616_Err

        Dim bRet As Boolean = False
        If frmAdjMode.chkAdjMode_23.Checked = True Then
            RdWrGrpAddrOp_ClrBuf()
            FetchChsZm1616()
            bRet = WriteFlash(giADDR_FIR_ZM_UNICODE, giADDR_LAST_ZM_UNICODE)
        End If
        Return bRet

WrChsZm1616_Err:
        ShowErr("modAdjMode->WrChsZm1616")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

End Module
