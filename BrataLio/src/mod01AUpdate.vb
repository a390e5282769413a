Option Strict Off
Option Explicit On
''' <summary>
''' Reading, writing and updating radios whose MCU sort is "01A". The areas come from AddrInitOp's
''' "01A" map; the transfers go through ReadFlash and WriteFlash, which serve "01A" as well.
''' </summary>
Module mod01AUpdate

    Public Function Modu01AUpdate_InitOp() As Boolean
        On Error GoTo Lb01AUpdate_InitOp_Err

        ' An update file loaded for an earlier model is not carried over.
        gi01A_UpdateFileByteCnt = 0
        arrgbyt01A_LeadFileBuf = Nothing
        Return True

Lb01AUpdate_InitOp_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_InitOp")
        Return False
    End Function

    '状态显示: 追加到状态列表窗口(它在最后一条状态 8 秒后自行隐藏)
    Public Function Modu01AUpdate_SetComStatus(ByVal strStatus As String) As Boolean
        On Error GoTo Lb01AUpdate_SetComStatus_Err

        frmStatusList.Show()
        Return StatusList_SetOpStatus(strStatus)

Lb01AUpdate_SetComStatus_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_SetComStatus")
        Return False
    End Function

    '读频率配置: 设置区和信道区
    Public Function Modu01AUpdate_RdFreCfg() As Boolean
        On Error GoTo Lb01AUpdate_RdFreCfg_Err

        RdWrGrpAddrOp_ClrBuf()
        RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
        RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
        Return ReadFlash(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)

Lb01AUpdate_RdFreCfg_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_RdFreCfg")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    '写频率配置: 设置区和信道区
    Public Function Modu01AUpdate_WrFreCfg() As Boolean
        On Error GoTo Lb01AUpdate_WrFreCfg_Err

        RdWrGrpAddrOp_ClrBuf()
        RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
        RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
        Return WriteFlash(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)

Lb01AUpdate_WrFreCfg_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_WrFreCfg")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    '读校准参数
    Public Function Modu01AUpdate_RdAdjCfg() As Boolean
        On Error GoTo Lb01AUpdate_RdAdjCfg_Err

        RdWrGrpAddrOp_ClrBuf()
        Return ReadFlash(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)

Lb01AUpdate_RdAdjCfg_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_RdAdjCfg")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    '写校准参数
    Public Function Modu01AUpdate_WrAdjCfg() As Boolean
        On Error GoTo Lb01AUpdate_WrAdjCfg_Err

        RdWrGrpAddrOp_ClrBuf()
        Return WriteFlash(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)

Lb01AUpdate_WrAdjCfg_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_WrAdjCfg")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    ''' <summary>
    ''' Loads the update file into arrgbyt01A_LeadFileBuf and sets gi01A_UpdateFileByteCnt. An empty
    ''' path asks for the file; on cancel the count is 0.
    ''' </summary>
    Public Function Modu01AUpdate_FetchLeadFile(ByVal strPath As String) As Boolean
        On Error GoTo Lb01AUpdate_FetchLeadFile_Err

        gi01A_UpdateFileByteCnt = 0
        If strPath = "" Then
            Dim ofd As New OpenFileDialog
            ofd.Multiselect = False
            If ofd.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            strPath = ofd.FileName
        End If

        arrgbyt01A_LeadFileBuf = My.Computer.FileSystem.ReadAllBytes(strPath)
        gi01A_UpdateFileByteCnt = arrgbyt01A_LeadFileBuf.Length
        Return True

Lb01AUpdate_FetchLeadFile_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_FetchLeadFile")
        Return False
    End Function

    ''' <summary>
    ''' Writes the update file into the APP area of the radio, from giAPP_ADDR_START on.
    ''' </summary>
    Public Function Modu01AUpdate_UpdateWriteOp() As Boolean
        On Error GoTo Lb01AUpdate_UpdateWriteOp_Err

        Dim i As Integer

        If Modu01AUpdate_FetchLeadFile("") = False Or gi01A_UpdateFileByteCnt = 0 Then
            Return False
        End If
        For i = 0 To gi01A_UpdateFileByteCnt - 1
            gbytMcuFlash(giAPP_ADDR_START + i) = arrgbyt01A_LeadFileBuf(i)
        Next

        RdWrGrpAddrOp_ClrBuf()
        Return WriteFlash(giAPP_ADDR_START, giAPP_ADDR_START + gi01A_UpdateFileByteCnt - 1)

Lb01AUpdate_UpdateWriteOp_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_UpdateWriteOp")
        RdWrGrpAddrOp_ClrBuf()
        Return False
    End Function

    ''' <summary>
    ''' Version text of one version block: byte +0 is major/minor, +1 year offset/month, +2 the day
    ''' with bit &H20 choosing the +20 year base (as ShowSoftVer reads it).
    ''' </summary>
    Private Function Modu01AUpdate_VerText(ByVal iAddr As Integer) As String
        Dim sVer As String

        sVer = "V" & Convert.ToString(gbytMcuFlash(iAddr) >> 4) & "." & Convert.ToString(gbytMcuFlash(iAddr) And &HF)
        If (0 <> (gbytMcuFlash(iAddr + 2) And &H20)) Then
            sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(iAddr + 1) \ 16) + 20) & "-" & Convert.ToString(gbytMcuFlash(iAddr + 1) And &HF) & "-" & Convert.ToString(gbytMcuFlash(iAddr + 2) And &HDF)
        Else
            sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(iAddr + 1) \ 16) + 10) & "-" & Convert.ToString(gbytMcuFlash(iAddr + 1) And &HF) & "-" & Convert.ToString(gbytMcuFlash(iAddr + 2))
        End If
        Return sVer
    End Function

    '显示文件中的IAP/APP版本
    Public Function Modu01AUpdate_ShowFileSoftVer() As Boolean
        On Error GoTo Lb01AUpdate_ShowFileSoftVer_Err

        Dim strIapVer As String
        Dim strAppVer As String

        strIapVer = Modu01AUpdate_VerText(giIAP_VER_ADDR_START)
        strAppVer = Modu01AUpdate_VerText(giAPP_VER_ADDR_START)

        frmSoftAdj.lblSoftAdj_7.Text = mstrSoftFace(885) & ": " & strIapVer & "    " & mstrSoftFace(886) & ": " & strAppVer
        frmRadioInfo.txtRadioInfo_3.Text = strIapVer & " -- UID:" & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 2))
        frmRadioInfo.txtRadioInfo_4.Text = strAppVer & " -- UID:" & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 2))
        Return True

Lb01AUpdate_ShowFileSoftVer_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_ShowFileSoftVer")
        Return False
    End Function

    ''' <summary>
    ''' Archives the image as NewSoftSave does for the other sorts (folder per model and APP ID,
    ''' file named by the APP version), when that version is not archived yet.
    ''' </summary>
    Public Function Modu01AUpdate_FetchSaveSoftNewVer() As Boolean
        On Error GoTo Lb01AUpdate_FetchSaveSoftNewVer_Err

        Dim strDir As String
        Dim strFile As String
        Dim bytVer As Byte
        Dim bytYearMonth As Byte
        Dim bytDay As Byte

        bytVer = gbytMcuFlash(giAPP_VER_ADDR_START + 0)
        bytYearMonth = gbytMcuFlash(giAPP_VER_ADDR_START + 1)
        bytDay = gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &HDF

        strDir = "C:\RadioSoft\48164000\Model\" & gi_RADIO_MODEL & "\" & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 1)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 0)) & "\"
        strFile = "V" & (bytVer \ &H10) & "_" & (bytVer And &HF) & "_" & (bytYearMonth \ &H10 + 20) & "-" & (bytYearMonth And &HF) & "-" & bytDay & ".la" & gi_RADIO_MODEL

        If IO.Directory.Exists(strDir) = False Then
            My.Computer.FileSystem.CreateDirectory(strDir)
        End If
        If IO.File.Exists(strDir & strFile) = False Then
            DpmrSaveFileOp(gbytMcuFlash, strDir & strFile)
        End If
        Return True

Lb01AUpdate_FetchSaveSoftNewVer_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_FetchSaveSoftNewVer")
        Return False
    End Function

    ''' <summary>
    ''' Fills arrgbyt01A_StrSeqByteBuf: element 0 is the character count, then two bytes per
    ''' character, low byte first.
    ''' </summary>
    Public Function Modu01AUpdate_StrSeqToByte(ByVal strSeq As String) As Boolean
        On Error GoTo Lb01AUpdate_StrSeqToByte_Err

        Dim i As Integer
        Dim iChar As Integer

        ReDim arrgbyt01A_StrSeqByteBuf(Len(strSeq) * 2)
        arrgbyt01A_StrSeqByteBuf(0) = CByte(Len(strSeq))
        For i = 0 To Len(strSeq) - 1
            iChar = AscW(strSeq.Chars(i))
            arrgbyt01A_StrSeqByteBuf(1 + i * 2) = iChar Mod &H100
            arrgbyt01A_StrSeqByteBuf(2 + i * 2) = iChar \ &H100
        Next
        Return True

Lb01AUpdate_StrSeqToByte_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_StrSeqToByte")
        ReDim arrgbyt01A_StrSeqByteBuf(0)
        Return False
    End Function

    ''' <summary>
    ''' The reverse of Modu01AUpdate_StrSeqToByte, reading the count at iAddr.
    ''' </summary>
    Public Function Modu01AUpdate_ByteToStrSeq(ByVal iAddr As Integer, ByVal arrbytBuf() As Byte) As String
        On Error GoTo Lb01AUpdate_ByteToStrSeq_Err

        Dim i As Integer
        Dim strSeq As String = ""

        For i = 0 To arrbytBuf(iAddr) - 1
            strSeq = strSeq & ChrW(CInt(arrbytBuf(iAddr + 1 + i * 2)) + (CInt(arrbytBuf(iAddr + 2 + i * 2)) << 8))
        Next
        Return strSeq

Lb01AUpdate_ByteToStrSeq_Err:
        ShowErr("mod01AUpdate->Modu01AUpdate_ByteToStrSeq")
        Return ""
    End Function

End Module
