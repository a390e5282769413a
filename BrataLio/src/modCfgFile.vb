' Keeps the program's encrypted configuration in memory as ten groups of "key=value" lines, and
' moves it between plain-text definition files and AES-CBC encrypted files. Read_EncCfgFile is the
' entry path: it may encrypt a leftover Config.def and falls back to Config.bk; then DecryptFile
' fills arrgstrExtCfg and ExtCfgByGrpSort splits those lines into the per-group arrays.
' Get_EncCfgPara reads from those arrays, while Set_EncCfgPara edits them and calls
' Save_EncCfgBuf, which copies the old Config.dat to Config.bk and re-encrypts every group into
' it. Each encrypted file starts with its random IV, which DecryptFile reads back before the
' ciphertext. ReadProfileString and WriteProfileString are separate helpers for ordinary
' unencrypted INI files.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' All state is module-level and shared across calls, so ExtCfgByGrpSort must have filled the group
''' arrays before Get_EncCfgPara or Set_EncCfgPara is used.
''' </summary>
Module modCfgFile
    'Config.def处理
    Public gbAlreReadExtCfg As Boolean
    ''' <summary>
    ''' Running sequence number shown in each log line written by CfgFile_SetOpStatus;
    ''' ConfigDef_To_ConfigDat resets it to 0 so that a batch run numbers its entries from 1.
    ''' </summary>
    Public giCfgFile_OpStatusCnt As Integer
    Public giCfgFile_TmrExitWheel As Integer
    Public gstrExtCfgPara As String
    ''' <summary>
    ''' Raw lines of the last decrypted config, split on LF with empty lines dropped by DecryptFile;
    ''' ExtCfgByGrpSort reads this array and needs it filled first.
    ''' </summary>
    Public arrgstrExtCfg() As String

    ''' <summary>
    ''' Each group header constant pairs with the array declared below it. After ExtCfgByGrpSort,
    ''' element 0 holds the bracketed header and later elements hold trimmed "key=value" lines in
    ''' file order. Get_EncCfgPara and Set_EncCfgPara take the group name without brackets and add
    ''' the brackets before matching these constants.
    ''' </summary>
    Public Const EXT_CFG_GROUP_SOFT_CFG As String = "[Soft_Cfg]"
    Public gstrExtCfgGroup_Soft_Cfg() As String

    Public Const EXT_CFG_GROUP_LYCCFG_OPT As String = "[ExtCfg_Opt]"
    Public gstrExtCfgGroup_TordavikCfg_Opt() As String

    Public Const EXT_CFG_GROUP_LYCCFG_CHK As String = "[ExtCfg_Chk]"
    Public gstrExtCfgGroup_TordavikCfg_Chk() As String

    Public Const EXT_CFG_GROUP_LYCCFG_EXTKEY As String = "[ExtCfg_ExtKey]"
    Public gstrExtCfgGroup_TordavikCfg_ExtKey() As String

    Public Const EXT_CFG_GROUP_ONLINEADJ As String = "[OnLineAdj]"
    Public gstrExtCfgGroup_OnLineAdj() As String

    Public Const EXT_CFG_GROUP_SOFTADJ As String = "[SoftAdj]"
    Public gstrExtCfgGroup_SoftAdj() As String

    Public Const EXT_CFG_GROUP_CONFIG As String = "[Config]"
    Public gstrExtCfgGroup_Config() As String

    Public Const EXT_CFG_GROUP_DMR_EXTSET As String = "[DMR_ExtSet]"
    Public gstrExtCfgGroup_DMR_ExtSet() As String

    Public Const EXT_CFG_GROUP_CHARSTR_EXTSET As String = "[CharStr_ExtSet]"
    Public gstrExtCfgGroup_CharStr_ExtSet() As String

    Public Const EXT_CFG_GROUP_FLASH_EXTSET As String = "[Flash_ExtSet]"
    Public gstrExtCfgGroup_Flash_ExtSet() As String

    '加密秘钥
    Public arrgbytSecretKey() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0,
                                         &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

    '20240527_161701
    Public Function CfgFile_SetOpStatus(ByVal strOpStatus As String) As Boolean
        ' Any exception from the list box update jumps to chk_Error, which reports the tag through
        ' ShowErr and returns False instead of letting the exception propagate.
        On Error GoTo chk_Error
        ' The counter is raised before formatting, so the first entry after a reset shows 1; it is
        ' passed to FormatString_Left together with "0" and 4.
        giCfgFile_OpStatusCnt = giCfgFile_OpStatusCnt + 1
        frmCfgFile.lstCfgFile_0.Items.Add(Date.Now & " -- " & FormatString_Left(CStr(giCfgFile_OpStatusCnt), "0", 4) & " : " & strOpStatus)
        ' Selecting the newest item keeps the latest status line selected as entries accumulate.
        frmCfgFile.lstCfgFile_0.SelectedItem = frmCfgFile.lstCfgFile_0.Items(frmCfgFile.lstCfgFile_0.Items.Count - 1)
        Return True
chk_Error:
        ShowErr("20240527_161701")
        Return False
    End Function

    ''' <summary>
    ''' Batch-encrypts Config.def into Config.dat inside each immediate subfolder of strDirPath.
    ''' Neither strDirPath itself nor deeper folders are searched, and the Config.def files are left
    ''' in place. Folders without Config.def are skipped silently, and each encrypted source path is
    ''' logged.
    ''' </summary>
    Public Function ConfigDef_To_ConfigDat(ByVal strDirPath As String) As Boolean
        Dim strConfigDefFilePath As String
        Dim strConfigDatFilePath As String
        giCfgFile_OpStatusCnt = 0
        ' Directory.GetDirectories throws if strDirPath does not exist, and nothing in this
        ' function catches that exception.
        For Each dir As String In Directory.GetDirectories(strDirPath)
            strConfigDefFilePath = dir & "\" + "Config.def"
            strConfigDatFilePath = dir & "\" + "Config.dat"
            If My.Computer.FileSystem.FileExists(strConfigDefFilePath) Then
                ' Any existing Config.dat in that folder is replaced, because EncryptFile deletes
                ' its output file before writing.
                Encrypt_CfgFile(strConfigDefFilePath, strConfigDatFilePath)
                CfgFile_SetOpStatus(strConfigDefFilePath)
            End If
        Next
        CfgFile_SetOpStatus("已处理完成!!!")
        ' The counter is set before the timer is enabled, so the first tick sees 2; the timer then
        ' fires once per second (1000 ms).
        giCfgFile_TmrExitWheel = 2
        frmCfgFile.tmrCfgFile_0.Interval = 1000
        frmCfgFile.tmrCfgFile_0.Enabled = True
        Return True
    End Function

    '获取加密配置参数
    Public Function Get_EncCfgPara(ByVal strGroup As String, ByVal strSection As String) As String
        Dim i As Integer
        Dim strSectionDelimiter As String
        Dim iSectionLen As Integer
        Dim strSetting As String
        Dim arrstrGroupBuf() As String
        strSetting = "Error"
        ' An unknown group name matches no Case below, so the lookup falls back to the Soft_Cfg
        ' group.
        arrstrGroupBuf = gstrExtCfgGroup_Soft_Cfg
        Select Case "[" & strGroup & "]"
            Case EXT_CFG_GROUP_SOFT_CFG
                arrstrGroupBuf = gstrExtCfgGroup_Soft_Cfg
            Case EXT_CFG_GROUP_LYCCFG_OPT
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_Opt
            Case EXT_CFG_GROUP_LYCCFG_CHK
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_Chk
            Case EXT_CFG_GROUP_LYCCFG_EXTKEY
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_ExtKey
            Case EXT_CFG_GROUP_ONLINEADJ
                arrstrGroupBuf = gstrExtCfgGroup_OnLineAdj
            Case EXT_CFG_GROUP_SOFTADJ
                arrstrGroupBuf = gstrExtCfgGroup_SoftAdj
            Case EXT_CFG_GROUP_CONFIG
                arrstrGroupBuf = gstrExtCfgGroup_Config
            Case EXT_CFG_GROUP_DMR_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_DMR_ExtSet
            Case EXT_CFG_GROUP_CHARSTR_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_CharStr_ExtSet
            Case EXT_CFG_GROUP_FLASH_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_Flash_ExtSet
        End Select
        ' Example: strSection "Baud" gives the delimiter "Baud=" of length 5. A line "Baud=9600"
        ' is longer and its first 5 characters match, so Mid from position 6 for 4 characters
        ' returns "9600".
        strSectionDelimiter = strSection + "="
        iSectionLen = Len(strSectionDelimiter)
        ' A group array that was never allocated is Nothing, which leaves the result as "Error".
        If Not arrstrGroupBuf Is Nothing Then
            For i = 0 To arrstrGroupBuf.Length - 1
                ' Lines shorter than the delimiter are skipped, including the Nothing slots left
                ' by ExtCfgByGrpSort, whose Len is 0; a line of equal length can only be the bare
                ' "key=" form.
                If Len(arrstrGroupBuf(i)) >= iSectionLen Then
                    If Len(arrstrGroupBuf(i)) = iSectionLen Then
                        If arrstrGroupBuf(i) = strSectionDelimiter Then
                            strSetting = ""
                        End If
                    Else
                        If Mid(arrstrGroupBuf(i), 1, iSectionLen) = strSectionDelimiter Then
                            strSetting = Mid(arrstrGroupBuf(i), iSectionLen + 1, Len(arrstrGroupBuf(i)) - iSectionLen)
                        End If
                    End If
                End If
            Next
        End If
        Get_EncCfgPara = strSetting
    End Function

    '设置加密配置参数
    Public Function Set_EncCfgPara(ByVal strGroup As String, ByVal strSection As String, ByVal strSetting As String) As Boolean
        Dim i As Integer
        Dim iFlag As Boolean
        Dim strSectionDelimiter As String
        Dim iSectionLen As Integer
        Dim arrstrGroupBuf() As String
        ' As in Get_EncCfgPara, an unknown group name falls back to the Soft_Cfg array. The second
        ' Select Case then appends nothing, so only existing Soft_Cfg lines with that key can
        ' change.
        arrstrGroupBuf = gstrExtCfgGroup_Soft_Cfg
        Select Case "[" & strGroup & "]"
            Case EXT_CFG_GROUP_SOFT_CFG
                arrstrGroupBuf = gstrExtCfgGroup_Soft_Cfg
            Case EXT_CFG_GROUP_LYCCFG_OPT
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_Opt
            Case EXT_CFG_GROUP_LYCCFG_CHK
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_Chk
            Case EXT_CFG_GROUP_LYCCFG_EXTKEY
                arrstrGroupBuf = gstrExtCfgGroup_TordavikCfg_ExtKey
            Case EXT_CFG_GROUP_ONLINEADJ
                arrstrGroupBuf = gstrExtCfgGroup_OnLineAdj
            Case EXT_CFG_GROUP_SOFTADJ
                arrstrGroupBuf = gstrExtCfgGroup_SoftAdj
            Case EXT_CFG_GROUP_CONFIG
                arrstrGroupBuf = gstrExtCfgGroup_Config
            Case EXT_CFG_GROUP_DMR_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_DMR_ExtSet
            Case EXT_CFG_GROUP_CHARSTR_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_CharStr_ExtSet
            Case EXT_CFG_GROUP_FLASH_EXTSET
                arrstrGroupBuf = gstrExtCfgGroup_Flash_ExtSet
        End Select
        iFlag = False
        strSectionDelimiter = strSection + "="
        iSectionLen = Len(strSectionDelimiter)
        If Not arrstrGroupBuf Is Nothing Then
            For i = 0 To arrstrGroupBuf.Length - 1
                ' arrstrGroupBuf refers to the same array as the module field, so writing element
                ' i updates the stored group directly.
                If Len(arrstrGroupBuf(i)) > iSectionLen Then
                    If Mid(arrstrGroupBuf(i), 1, iSectionLen) = strSectionDelimiter Then
                        iFlag = True
                        arrstrGroupBuf(i) = strSectionDelimiter + strSetting
                    End If
                End If
            Next
        End If
        If iFlag = False Then
            ' If the group's header slot is empty (a Nothing element also compares equal to "" in
            ' VB), the bracketed header is written there so that a later load recognises the
            ' group. The Is test stops an unknown group name from writing its header into the
            ' Soft_Cfg fallback.
            If Not arrstrGroupBuf Is Nothing AndAlso arrstrGroupBuf(0) = "" AndAlso (Not arrstrGroupBuf Is gstrExtCfgGroup_Soft_Cfg OrElse "[" & strGroup & "]" = EXT_CFG_GROUP_SOFT_CFG) Then arrstrGroupBuf(0) = "[" & strGroup & "]"
            ' Appending must go through the module field rather than the local reference, because
            ' ReDim Preserve creates a new array that has to be assigned back to the field. The
            ' new line goes in the last slot, after any empty slots.
            Select Case "[" & strGroup & "]"
                Case EXT_CFG_GROUP_SOFT_CFG
                    ReDim Preserve gstrExtCfgGroup_Soft_Cfg(gstrExtCfgGroup_Soft_Cfg.Length)
                    gstrExtCfgGroup_Soft_Cfg(gstrExtCfgGroup_Soft_Cfg.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_LYCCFG_OPT
                    ReDim Preserve gstrExtCfgGroup_TordavikCfg_Opt(gstrExtCfgGroup_TordavikCfg_Opt.Length)
                    gstrExtCfgGroup_TordavikCfg_Opt(gstrExtCfgGroup_TordavikCfg_Opt.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_LYCCFG_CHK
                    ReDim Preserve gstrExtCfgGroup_TordavikCfg_Chk(gstrExtCfgGroup_TordavikCfg_Chk.Length)
                    gstrExtCfgGroup_TordavikCfg_Chk(gstrExtCfgGroup_TordavikCfg_Chk.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_LYCCFG_EXTKEY
                    ReDim Preserve gstrExtCfgGroup_TordavikCfg_ExtKey(gstrExtCfgGroup_TordavikCfg_ExtKey.Length)
                    gstrExtCfgGroup_TordavikCfg_ExtKey(gstrExtCfgGroup_TordavikCfg_ExtKey.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_ONLINEADJ
                    ReDim Preserve gstrExtCfgGroup_OnLineAdj(gstrExtCfgGroup_OnLineAdj.Length)
                    gstrExtCfgGroup_OnLineAdj(gstrExtCfgGroup_OnLineAdj.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_SOFTADJ
                    ReDim Preserve gstrExtCfgGroup_SoftAdj(gstrExtCfgGroup_SoftAdj.Length)
                    gstrExtCfgGroup_SoftAdj(gstrExtCfgGroup_SoftAdj.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_CONFIG
                    ReDim Preserve gstrExtCfgGroup_Config(gstrExtCfgGroup_Config.Length)
                    gstrExtCfgGroup_Config(gstrExtCfgGroup_Config.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_DMR_EXTSET
                    ReDim Preserve gstrExtCfgGroup_DMR_ExtSet(gstrExtCfgGroup_DMR_ExtSet.Length)
                    gstrExtCfgGroup_DMR_ExtSet(gstrExtCfgGroup_DMR_ExtSet.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_CHARSTR_EXTSET
                    ReDim Preserve gstrExtCfgGroup_CharStr_ExtSet(gstrExtCfgGroup_CharStr_ExtSet.Length)
                    gstrExtCfgGroup_CharStr_ExtSet(gstrExtCfgGroup_CharStr_ExtSet.Length - 1) = strSectionDelimiter + strSetting
                Case EXT_CFG_GROUP_FLASH_EXTSET
                    ReDim Preserve gstrExtCfgGroup_Flash_ExtSet(gstrExtCfgGroup_Flash_ExtSet.Length)
                    gstrExtCfgGroup_Flash_ExtSet(gstrExtCfgGroup_Flash_ExtSet.Length - 1) = strSectionDelimiter + strSetting
            End Select
        End If
        ' The whole buffer is saved after every call, even when nothing changed, and always to
        ' Application.StartupPath\Config.dat.
        Save_EncCfgBuf(Application.StartupPath & "\Config.dat")
        Set_EncCfgPara = True
    End Function

    ''' <summary>
    ''' Encrypts strCfgFilePath into strAlreEncFilePath with the module key and returns True whether
    ''' or not the source existed; a missing source leaves the output untouched.
    ''' </summary>
    Public Function Encrypt_CfgFile(ByVal strCfgFilePath As String, ByVal strAlreEncFilePath As String) As Boolean
        If My.Computer.FileSystem.FileExists(strCfgFilePath) = True Then EncryptFile(strCfgFilePath, strAlreEncFilePath, arrgbytSecretKey)
        Encrypt_CfgFile = True
    End Function

    ''' <summary>
    ''' Loads the encrypted config at strEncCfgFilePath into the group arrays, or shows a message
    ''' box and ends the process if it cannot. A Config.def in the startup folder is consumed first,
    ''' and Config.bk is the fallback when the encrypted file is missing.
    ''' </summary>
    Public Function Read_EncCfgFile(ByVal strEncCfgFilePath As String, ByVal strDecCfgFilePath As String) As Boolean
        Dim iResult As Boolean
        Dim strCfgFilePath As String
        Dim strBakCfgFilePath As String
        strCfgFilePath = Application.StartupPath & "\Config.def"
        ' Config.def is encrypted only when StartupPath\Config.dat does not exist, but it is
        ' deleted either way. The existence check looks at StartupPath\Config.dat while the output
        ' goes to strEncCfgFilePath, and these agree only when the caller passes that same path.
        If My.Computer.FileSystem.FileExists(strCfgFilePath) = True Then
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Config.dat") = False Then
                iResult = Encrypt_CfgFile(strCfgFilePath, strEncCfgFilePath)
            End If
            File.Delete(strCfgFilePath)
        End If
        ' This overwrites the encryption result; from here on, success depends only on whether the
        ' encrypted file or its backup is present, and then on the decrypt.
        iResult = True
        If My.Computer.FileSystem.FileExists(strEncCfgFilePath) = False Then
            strBakCfgFilePath = Application.StartupPath & "\Config.bk"
            If My.Computer.FileSystem.FileExists(strBakCfgFilePath) = True Then
                ' Config.bk is the copy Save_EncCfgBuf makes of the encrypted file as it stood
                ' before the most recent save.
                File.Copy(strBakCfgFilePath, strEncCfgFilePath)
            Else
                iResult = False
            End If
        End If
        If iResult = True Then
            ' Parsing runs only after a successful decrypt, because ExtCfgByGrpSort reads the
            ' arrgstrExtCfg that DecryptFile fills.
            iResult = DecryptFile(strEncCfgFilePath, strDecCfgFilePath, arrgbytSecretKey)
            If iResult = True Then ExtCfgByGrpSort()
        End If
        If iResult = False Then
            ' End stops the whole application immediately, so callers never receive False; the
            ' return statement below is only reached on success.
            MsgBox("Config File Occur Error!", vbCritical, mstrSoftFace(70))
            End
        End If
        Read_EncCfgFile = iResult
    End Function

    ''' <summary>
    ''' Distributes the lines of arrgstrExtCfg into the ten group arrays. A header line makes its
    ''' group current, and each later non-empty line is stored in that group until the next header.
    ''' Lines before the first header, such as the timestamp Save_EncCfgBuf writes first, are
    ''' ignored because no group is current yet.
    ''' </summary>
    Public Function ExtCfgByGrpSort() As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim strBufLine As String
        Dim strExtCfgGroup As String
        Dim iExtCfgGroupSettingCnt As Integer
        Dim iExtCfgGroupSorts As Integer
        ' Index k holds one past the last filled slot of group k (only slots 0 to 9 are used), or
        ' 0 if the group received no settings; the trimming loop at the end relies on these
        ' values.
        Dim iGroupVarCount(49) As Integer
        Dim iExtCfgSettingCnt As Integer
        For i = 0 To iGroupVarCount.Count - 1
            iGroupVarCount(i) = 0
        Next
        iExtCfgSettingCnt = arrgstrExtCfg.Count
        ' Each array is sized to the total line count plus one, so any single group can hold every
        ' line. Unused slots stay Nothing until they are trimmed.
        ReDim gstrExtCfgGroup_Soft_Cfg(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_TordavikCfg_Opt(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_TordavikCfg_Chk(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_TordavikCfg_ExtKey(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_OnLineAdj(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_SoftAdj(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_Config(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_DMR_ExtSet(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_CharStr_ExtSet(0 To iExtCfgSettingCnt)
        ReDim gstrExtCfgGroup_Flash_ExtSet(0 To iExtCfgSettingCnt)
        strExtCfgGroup = ""
        For j = 0 To iExtCfgSettingCnt - 1
            ' Trimming also removes a trailing CR left by CRLF line endings, since DecryptFile
            ' splits on LF only.
            strBufLine = arrgstrExtCfg(j).Trim
            Select Case strBufLine
                Case EXT_CFG_GROUP_SOFT_CFG
                    strExtCfgGroup = EXT_CFG_GROUP_SOFT_CFG
                    gstrExtCfgGroup_Soft_Cfg(0) = EXT_CFG_GROUP_SOFT_CFG
                    ' A repeated header restarts its group at slot 1, so settings from an earlier
                    ' block of the same group are overwritten from the start.
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 0
                Case EXT_CFG_GROUP_LYCCFG_OPT
                    strExtCfgGroup = EXT_CFG_GROUP_LYCCFG_OPT
                    gstrExtCfgGroup_TordavikCfg_Opt(0) = EXT_CFG_GROUP_LYCCFG_OPT
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 1
                Case EXT_CFG_GROUP_LYCCFG_CHK
                    strExtCfgGroup = EXT_CFG_GROUP_LYCCFG_CHK
                    gstrExtCfgGroup_TordavikCfg_Chk(0) = EXT_CFG_GROUP_LYCCFG_CHK
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 2
                Case EXT_CFG_GROUP_LYCCFG_EXTKEY
                    strExtCfgGroup = EXT_CFG_GROUP_LYCCFG_EXTKEY
                    gstrExtCfgGroup_TordavikCfg_ExtKey(0) = EXT_CFG_GROUP_LYCCFG_EXTKEY
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 3
                Case EXT_CFG_GROUP_ONLINEADJ
                    strExtCfgGroup = EXT_CFG_GROUP_ONLINEADJ
                    gstrExtCfgGroup_OnLineAdj(0) = EXT_CFG_GROUP_ONLINEADJ
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 4
                Case EXT_CFG_GROUP_SOFTADJ
                    strExtCfgGroup = EXT_CFG_GROUP_SOFTADJ
                    gstrExtCfgGroup_SoftAdj(0) = EXT_CFG_GROUP_SOFTADJ
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 5
                Case EXT_CFG_GROUP_CONFIG
                    strExtCfgGroup = EXT_CFG_GROUP_CONFIG
                    gstrExtCfgGroup_Config(0) = EXT_CFG_GROUP_CONFIG
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 6
                Case EXT_CFG_GROUP_DMR_EXTSET
                    strExtCfgGroup = EXT_CFG_GROUP_DMR_EXTSET
                    gstrExtCfgGroup_DMR_ExtSet(0) = EXT_CFG_GROUP_DMR_EXTSET
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 7
                Case EXT_CFG_GROUP_CHARSTR_EXTSET
                    strExtCfgGroup = EXT_CFG_GROUP_CHARSTR_EXTSET
                    gstrExtCfgGroup_CharStr_ExtSet(0) = EXT_CFG_GROUP_CHARSTR_EXTSET
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 8
                Case EXT_CFG_GROUP_FLASH_EXTSET
                    strExtCfgGroup = EXT_CFG_GROUP_FLASH_EXTSET
                    gstrExtCfgGroup_Flash_ExtSet(0) = EXT_CFG_GROUP_FLASH_EXTSET
                    iExtCfgGroupSettingCnt = 1
                    iExtCfgGroupSorts = 9
                Case Else
                    ' Example: the lines "[Config]", "A=1", "B=2" give
                    ' gstrExtCfgGroup_Config(0)="[Config]", (1)="A=1", (2)="B=2" and
                    ' iGroupVarCount(6)=3.
                    If strExtCfgGroup <> "" And strBufLine <> "" Then
                        If iExtCfgGroupSorts = 0 Then gstrExtCfgGroup_Soft_Cfg(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 1 Then gstrExtCfgGroup_TordavikCfg_Opt(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 2 Then gstrExtCfgGroup_TordavikCfg_Chk(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 3 Then gstrExtCfgGroup_TordavikCfg_ExtKey(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 4 Then gstrExtCfgGroup_OnLineAdj(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 5 Then gstrExtCfgGroup_SoftAdj(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 6 Then gstrExtCfgGroup_Config(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 7 Then gstrExtCfgGroup_DMR_ExtSet(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 8 Then gstrExtCfgGroup_CharStr_ExtSet(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        If iExtCfgGroupSorts = 9 Then gstrExtCfgGroup_Flash_ExtSet(iExtCfgGroupSettingCnt) = strBufLine : iGroupVarCount(iExtCfgGroupSorts) = iExtCfgGroupSettingCnt + 1
                        iExtCfgGroupSettingCnt = iExtCfgGroupSettingCnt + 1
                    End If
            End Select
        Next
        ' Groups with a count of 0 are not trimmed. A group never seen keeps its full-size array
        ' of Nothing elements, and a header with no settings keeps the header plus its Nothing
        ' slots. String.Join in Save_EncCfgBuf turns those slots into empty lines, which the next
        ' load drops.
        For iExtCfgGroupSorts = 0 To iGroupVarCount.Count - 1
            If iGroupVarCount(iExtCfgGroupSorts) = 0 Then Continue For
            If iExtCfgGroupSorts = 0 Then ReDim Preserve gstrExtCfgGroup_Soft_Cfg(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 1 Then ReDim Preserve gstrExtCfgGroup_TordavikCfg_Opt(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 2 Then ReDim Preserve gstrExtCfgGroup_TordavikCfg_Chk(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 3 Then ReDim Preserve gstrExtCfgGroup_TordavikCfg_ExtKey(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 4 Then ReDim Preserve gstrExtCfgGroup_OnLineAdj(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 5 Then ReDim Preserve gstrExtCfgGroup_SoftAdj(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 6 Then ReDim Preserve gstrExtCfgGroup_Config(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 7 Then ReDim Preserve gstrExtCfgGroup_DMR_ExtSet(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 8 Then ReDim Preserve gstrExtCfgGroup_CharStr_ExtSet(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
            If iExtCfgGroupSorts = 9 Then ReDim Preserve gstrExtCfgGroup_Flash_ExtSet(0 To iGroupVarCount(iExtCfgGroupSorts) - 1)
        Next
        ExtCfgByGrpSort = True
    End Function

    ''' <summary>
    ''' Serialises all ten groups into one LF-separated text, with a timestamp line first and then
    ''' each group in fixed order. It encrypts that text with AES-CBC and PKCS7 padding under the
    ''' module key and a fresh random IV, then writes the IV followed by the ciphertext to
    ''' strEncCfgFilePath.
    ''' </summary>
    Public Function Save_EncCfgBuf(ByVal strEncCfgFilePath As String) As Boolean
        Dim strNewLine As String
        ' The timestamp line comes before any header, so ExtCfgByGrpSort skips it on the next
        ' load.
        strNewLine = Format(Date.Now, "yyyy-MM-dd--HH-mm-ss") & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_Soft_Cfg) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_TordavikCfg_Opt) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_TordavikCfg_Chk) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_TordavikCfg_ExtKey) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_OnLineAdj) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_SoftAdj) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_Config) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_DMR_ExtSet) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_CharStr_ExtSet) & vbLf
        strNewLine = strNewLine & String.Join(vbLf, gstrExtCfgGroup_Flash_ExtSet)
        Dim data As Byte() = Encoding.UTF8.GetBytes(strNewLine)
        Dim IV As Byte() = GenerateRandomIV()
        Dim aesProvider As New AesCryptoServiceProvider()
        aesProvider.Key = arrgbytSecretKey
        aesProvider.IV = IV
        aesProvider.Mode = CipherMode.CBC
        aesProvider.Padding = PaddingMode.PKCS7
        '文件存在，先备份，后删除后新建
        If My.Computer.FileSystem.FileExists(strEncCfgFilePath) Then
            Dim strCfgBakFilePath As String
            strCfgBakFilePath = Application.StartupPath & "\Config.bk"
            If My.Computer.FileSystem.FileExists(strCfgBakFilePath) Then File.Delete(strCfgBakFilePath)
            File.Copy(strEncCfgFilePath, strCfgBakFilePath)
            File.Delete(strEncCfgFilePath)
        End If
        ' The IV is written in the clear ahead of the ciphertext. DecryptFile reads exactly
        ' BlockSize \ 8 = 16 bytes back as the IV, so this layout must be changed on both sides
        ' together.
        Using outputStream As New FileStream(strEncCfgFilePath, FileMode.Create, FileAccess.Write)
            outputStream.Write(aesProvider.IV, 0, aesProvider.IV.Length)
            ' Closing the CryptoStream at End Using writes the final padded block, and the nesting
            ' keeps the file stream open until then.
            Using cryptoStream As New CryptoStream(outputStream, aesProvider.CreateEncryptor(), CryptoStreamMode.Write)
                ' The buffer has data.Length + 1 elements, so writing buffer.Length - 1 bytes
                ' sends exactly the UTF-8 bytes of the text.
                Dim buffer(0 To data.Length) As Byte
                Array.Copy(data, buffer, data.Length)
                cryptoStream.Write(buffer, 0, buffer.Length - 1)
            End Using

        End Using
        ' The file has just been created new, so the Hidden attribute is added again after each
        ' write.
        If File.Exists(strEncCfgFilePath) Then File.SetAttributes(strEncCfgFilePath, File.GetAttributes(strEncCfgFilePath) Or FileAttributes.Hidden)
        Save_EncCfgBuf = True
    End Function

    ''' <summary>
    ''' Returns a fresh random key of the provider's default size.
    ''' </summary>
    Public Function GenerateRandomKey() As Byte()
        Dim aesProvider As New AesCryptoServiceProvider()
        aesProvider.GenerateKey()
        Return aesProvider.Key
    End Function

    ''' <summary>
    ''' Returns a random 16-byte IV, matching the 128-bit AES block size. Save_EncCfgBuf and
    ''' EncryptFile each draw a new IV per file, so the same text encrypts differently each time.
    ''' </summary>
    Public Function GenerateRandomIV() As Byte()
        Dim aesProvider As New AesCryptoServiceProvider()
        aesProvider.GenerateIV()
        Return aesProvider.IV
    End Function

    ''' <summary>
    ''' Streams strInputFilePath through an AES-CBC encryptor in chunks and writes the IV plus
    ''' ciphertext to strOutputFilePath, replacing any existing file, then marks the output Hidden.
    ''' The key must be a valid AES length; the module key has 16 bytes, which gives AES-128.
    ''' </summary>
    Public Function EncryptFile(ByVal strInputFilePath As String, ByVal strOutputFilePath As String, ByVal arrbytSecretKey() As Byte) As Boolean
        Dim IV As Byte() = GenerateRandomIV()
        Dim aesProvider As New AesCryptoServiceProvider()
        aesProvider.Key = arrbytSecretKey
        aesProvider.IV = IV
        aesProvider.Mode = CipherMode.CBC
        aesProvider.Padding = PaddingMode.PKCS7
        If My.Computer.FileSystem.FileExists(strOutputFilePath) Then File.Delete(strOutputFilePath)
        Using inputStream As New FileStream(strInputFilePath, FileMode.Open, FileAccess.Read)
            Using outputStream As New FileStream(strOutputFilePath, FileMode.Create, FileAccess.Write)
                outputStream.Write(aesProvider.IV, 0, aesProvider.IV.Length)
                Using cryptoStream As New CryptoStream(outputStream, aesProvider.CreateEncryptor(), CryptoStreamMode.Write)
                    ' The 4097-byte buffer is refilled until Read returns 0. Only bytesRead bytes
                    ' are encrypted on each pass, so a short final read adds no extra bytes.
                    Dim buffer(0 To 4096) As Byte
                    Dim bytesRead As Integer = 0
                    Do
                        bytesRead = inputStream.Read(buffer, 0, buffer.Length)
                        If bytesRead > 0 Then
                            cryptoStream.Write(buffer, 0, bytesRead)
                        Else
                            Exit Do
                        End If
                    Loop
                End Using
            End Using
        End Using
        If File.Exists(strOutputFilePath) Then File.SetAttributes(strOutputFilePath, File.GetAttributes(strOutputFilePath) Or FileAttributes.Hidden)
        EncryptFile = True
    End Function

    ''' <summary>
    ''' Reads the leading IV, decrypts the rest into memory, decodes it as UTF-8 and stores the
    ''' non-empty LF-separated lines in arrgstrExtCfg for ExtCfgByGrpSort. A plaintext copy is
    ''' written to strOutputFilePath only when gstrOutCfgFilePlaintext holds "OutCfgFilePlaintext",
    ''' but any older file at that path is deleted regardless. The function returns True or throws,
    ''' for example when the padding does not check out.
    ''' </summary>
    Public Function DecryptFile(ByVal strInputFilePath As String, ByVal strOutputFilePath As String, ByVal arrbytSecretKey() As Byte) As Boolean
        Dim lstDecifys As New List(Of String)
        Dim aesProvider As New AesCryptoServiceProvider()
        aesProvider.Key = arrbytSecretKey
        aesProvider.Mode = CipherMode.CBC
        aesProvider.Padding = PaddingMode.PKCS7
        If My.Computer.FileSystem.FileExists(strOutputFilePath) Then File.Delete(strOutputFilePath)
        Using inputStream As New FileStream(strInputFilePath, FileMode.Open, FileAccess.Read)
            ' AES has a 128-bit BlockSize, so 16 bytes are read here, matching the IV that
            ' EncryptFile and Save_EncCfgBuf write first.
            Dim IV(0 To aesProvider.BlockSize \ 8 - 1) As Byte
            inputStream.Read(IV, 0, IV.Length)
            aesProvider.IV = IV
            Dim buffer(0 To 4096) As Byte
            Dim bytesRead As Integer = 0
            Dim lstBytes As New List(Of Byte)
            ' The CryptoStream continues from the input's current position, just after the IV, so
            ' only the ciphertext is decrypted.
            Using cryptoStream As New CryptoStream(inputStream, aesProvider.CreateDecryptor(), CryptoStreamMode.Read)
                Do
                    bytesRead = cryptoStream.Read(buffer, 0, buffer.Length)
                    If bytesRead > 0 Then
                        lstBytes.AddRange(buffer.Take(bytesRead))
                    Else
                        Exit Do
                    End If
                Loop
            End Using
            Dim objEncoding As Encoding = Encoding.UTF8
            Dim text As String = objEncoding.GetString(lstBytes.ToArray())
            ' RemoveEmptyEntries drops blank lines, including those produced by Nothing slots on
            ' save, so positions in this array do not match line numbers in the file.
            arrgstrExtCfg = text.ToString.Split(New String() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If gstrOutCfgFilePlaintext = "OutCfgFilePlaintext" Then
                Using outputStream As New FileStream(strOutputFilePath, FileMode.Create, FileAccess.Write)
                    Dim byteArray() As Byte = objEncoding.GetBytes(text)
                    outputStream.Write(byteArray, 0, byteArray.Length)
                End Using
                If File.Exists(strOutputFilePath) Then File.SetAttributes(strOutputFilePath, File.GetAttributes(strOutputFilePath) Or FileAttributes.Hidden)
            End If
        End Using
        DecryptFile = True
    End Function

    ''' <summary>
    ''' Reads a value from a plain-text INI file. It returns strDef when the file, section or key is
    ''' missing; otherwise it returns the trimmed text after the first "=" of the first matching
    ''' key. Section and key names match case-insensitively, and the search stops at the next
    ''' section header after the wanted one.
    ''' </summary>
    Public Function ReadProfileString(ByVal strSection As String, ByVal strKeyName As String, ByVal strDef As String, ByVal strFilePath As String) As String
        Dim strVal As String
        Dim lGrpFlag As Boolean
        ReadProfileString = strDef
        If System.IO.File.Exists(strFilePath) = False Then Exit Function
        ' The reader honours a byte order mark if one is present and otherwise reads the file as
        ' UTF-8.
        Using objStreamReader As StreamReader = New StreamReader(strFilePath, Encoding.UTF8, True)
            lGrpFlag = False
            While objStreamReader.EndOfStream = False
                Dim strLine As String = objStreamReader.ReadLine()
                strLine = strLine.Trim()
                If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                    ' Example: the line "[ Serial ]" has "Serial" inside the brackets after
                    ' trimming, which matches strSection "serial".
                    If strLine.Substring(1, strLine.Length - 2).Trim().Equals(strSection, StringComparison.OrdinalIgnoreCase) Then
                        lGrpFlag = True
                        Continue While
                    End If
                    If lGrpFlag = True Then Exit While
                End If
                If lGrpFlag = True Then
                    ' Splitting into at most two parts keeps any further "=" in the value:
                    ' "Path=a=b" gives the key "Path" and the value "a=b". No key is read when
                    ' strSection is empty.
                    If Not String.IsNullOrEmpty(strSection) AndAlso strLine.Contains("=") Then
                        Dim arrKeyValue() As String = strLine.Split(New Char() {"="c}, 2)
                        If arrKeyValue.Length = 2 AndAlso String.Equals(arrKeyValue(0).Trim(), strKeyName, StringComparison.OrdinalIgnoreCase) Then
                            strVal = arrKeyValue(1).Trim()
                            ReadProfileString = strVal
                            Exit Function
                        End If
                    End If
                End If
            End While
        End Using
    End Function

    ''' <summary>
    ''' Rewrites a plain-text INI file so that strKeyName in strSection holds the trimmed strVal,
    ''' keeping all other lines (trimmed) in order. The first existing key in the section is
    ''' replaced. Otherwise the key is inserted before the next section header, or appended at the
    ''' end with a new header if the section was absent.
    ''' </summary>
    Public Function WriteProfileString(ByVal strSection As String, ByVal strKeyName As String, ByVal strVal As String, ByVal strFilePath As String) As Boolean
        Dim list As New List(Of String)
        Dim lGrpFlag As Boolean
        Dim KeyValSetFlag As Boolean
        Dim strTrimVal As String
        lGrpFlag = False
        KeyValSetFlag = False
        strTrimVal = strVal.Trim()

        ' A missing file becomes a new file holding just the section header and the key.
        If Not System.IO.File.Exists(strFilePath) Then
            list.Add("[" & strSection & "]")
            list.Add(strKeyName & "=" & strTrimVal)
            GoTo WriteCfgFile
        End If

        Using objStreamReader As StreamReader = New StreamReader(strFilePath, Encoding.UTF8, True)
            lGrpFlag = False
            While objStreamReader.EndOfStream = False
                Dim strLine As String = objStreamReader.ReadLine()
                strLine = strLine.Trim()
                ' Headers are inspected only until the key is set; after that, every line, headers
                ' included, is copied unchanged through the final Else.
                If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") AndAlso KeyValSetFlag = False Then
                    ' Reaching another header while inside the target section means the key was
                    ' not in that section, so it is inserted just before this header.
                    If lGrpFlag = True Then '已处理完数据
                        list.Add(strKeyName & "=" & strTrimVal)
                        lGrpFlag = False
                        KeyValSetFlag = True
                    Else
                        If strLine.Substring(1, strLine.Length - 2).Trim().Equals(strSection, StringComparison.OrdinalIgnoreCase) Then
                            lGrpFlag = True
                        End If
                    End If
                    list.Add(strLine.Trim())
                Else
                    If lGrpFlag = True Then
                        ' A line in the section without "=" is copied as is. For a line with "=",
                        ' the two-part split always gives two pieces, so lines whose key does not
                        ' match are copied unchanged.
                        If Not String.IsNullOrEmpty(strSection) AndAlso strLine.Contains("=") Then
                            Dim arrKeyValue() As String = strLine.Split(New Char() {"="c}, 2)
                            If arrKeyValue.Length = 2 Then
                                If String.Equals(arrKeyValue(0).Trim(), strKeyName, StringComparison.OrdinalIgnoreCase) Then
                                    list.Add(strKeyName & "=" & strTrimVal)
                                    ' Clearing lGrpFlag after the replacement means later
                                    ' duplicates of the same key in this section are kept
                                    ' unchanged.
                                    lGrpFlag = False
                                    KeyValSetFlag = True
                                Else
                                    list.Add(strLine.Trim())
                                End If
                            End If
                        Else
                            list.Add(strLine.Trim())
                        End If
                    Else
                        list.Add(strLine.Trim())
                    End If
                End If
            End While
            ' Example: when the target section is the last one and lacks the key, lGrpFlag is
            ' still True at the end of the file, so only the key line is appended; when the
            ' section never appeared, a header is appended first.
            If KeyValSetFlag = False Then
                If lGrpFlag = False Then list.Add("[" & strSection & "]")
                list.Add(strKeyName & "=" & strTrimVal)
            End If
        End Using
WriteCfgFile:
        ' Passing False overwrites the file, and UTF8Encoding(True) writes a byte order mark at
        ' the start.
        Using objStreamWriter As StreamWriter = New StreamWriter(strFilePath, False, New UTF8Encoding(True))
            For Each content In list
                objStreamWriter.WriteLine(content)
            Next
        End Using
        WriteProfileString = True
    End Function

End Module
