' Carries a full write or read of the radio's flash image, held in gbytMcuFlash, over a serial
' port. RwComWriteFlash and RwComReadFlash take the same path: clear the range queue with
' RdWrGrpAddrOp_ClrBuf, open a port through AutoSelPort, check the read/write code and firmware
' ids on the radio, add address ranges with RdWrGrpAddrOp_SetAddr, then call WriteFlash or
' ReadFlash with the temp-data range. The write side also decides whether a fetched newer image
' replaces the application area, and fills backup areas, fonts, icons and pictures inside
' gbytMcuFlash before queuing them. Both turn off gbShowInTbl, gbShowComProgress and gbComAutoRx
' for the transfer. Both put those flags back after the transfer call and in their error handlers,
' and strTmp records the last step reached for the error report. SelectDevice queues the font area
' for a later write in the same way.
Imports System.IO

Partial Module modRwCom

    ''' <summary>
    ''' Writes the image in gbytMcuFlash to the radio and returns the result of WriteFlash, or False
    ''' when a check stops it first. The steps run in a fixed order: link, code and region checks,
    ''' the identity check, the firmware replacement decision (which may overwrite the application
    ''' area of the image), range queuing, then WriteFlash. Ranges queued by earlier steps all reach
    ''' WriteFlash unless gbWr_Only_Pc_Date empties the queue just before the write.
    ''' </summary>
    Public Function RwComWriteFlash() As Boolean
        Dim bRet As Boolean
        Dim bytLogo As Byte
        Dim W1 As Integer
        Dim W2 As Integer
        Dim W3 As Integer
        Dim strTemp As String
        Dim bTmp1 As Boolean
        Dim bTmp2 As Boolean
        Dim bTmp3 As Boolean
        Dim iTmp1 As Integer
        Dim bTmp4 As Boolean
        Dim bTmp5 As Boolean
        Dim iTmp2 As Integer
        ' Holds the radio's version bytes 2 to 6 from gbytRdAppIdVer, copied so the newer-version
        ' test compares the fetched image against them.
        Dim bytNewVerTmp(4) As Byte
        ' True when the application ids in the image already match the ids read from the radio;
        ' set in the two-pass loop and used again when choosing what to write.
        Dim bAcFromBk As Boolean
        ' Set when the second 64 KB of the image (0x10000 to 0x1FFFF) differs from the radio
        ' enough to need writing; checked just before the IAP step to queue that half.
        Dim bV20BtoF40 As Boolean
        Dim bVerValid As Boolean
        Dim bVerNewer As Boolean
        Dim strTmp As String

        ' Any runtime error jumps to L0, which resets gstrRdWrCodeKey, reports strTmp as the last
        ' step passed, restores the saved flags and closes the port.
        On Error GoTo L0

        ' All three write permissions are set on every call, before any check can fail.
        gbAllowWrSn = True
        gbAllowWrIic = True
        gbAllowWrFlash = True
        '--------------------------------------------------------
        bTmp1 = gbShowInTbl
        bTmp2 = gbShowComProgress
        gbShowInTbl = False
        gbShowComProgress = False
        '------------------------------------------------------------
        bTmp5 = gbComAutoRx
        gbComAutoRx = False
        '------------------------------------------------------------
        bV20BtoF40 = False
        gbWrIapFlag = False
        '------------------------------------------------------------
        frmRwCom.prgRwCom_0.Value = gi_Zero
        bTmp4 = False
        RdWrGrpAddrOp_ClrBuf()
        '-----------------------------------------------
        strTemp = ChkMcuFlash()
        If gbAllowWrAllModel = False Then
            If (strTemp <> "") Then
                RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
                Return False
            End If
        End If
        ' strTmp is a breadcrumb: each step overwrites it, so the message from L0 names the last
        ' step that was reached.
        strTmp = "Error: 002"
        RwComShowStatus(mstrSoftFace(1125))
        If AutoSelPort() = False Then
            RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
            Return False
        End If
        strTmp = "Error: 003"
        ' For model 176 with the low six bits of the configured low id equal to 24 (0x18), or
        ' model 196 with 26 (0x1A), the write-time field is stamped with the PC clock before
        ' anything is sent. For example, a low id of 0x58 masks to 0x18 and qualifies.
        If (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3FS) = 24) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3FS) = 26) Then
            frmRadioInfo.txtRadioInfo_15.Text = Format(Date.Now, "yyyy-MM-dd HH:mm")
        End If
        RwComShowStatus(mstrSoftFace(1125) & "...")
        ' RdWrCodeComChk(1) checks the write code. A result of 2 stops as no reply, 0 stops after
        ' showing the typed code encoded, and any other value goes on.
        W3 = RdWrCodeComChk(1)
        If W3 = 2 Then
            '通讯不上，提示
            RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
            DelayNms(500, 1)
            Return False
        ElseIf W3 = 0 Then
            Dim strCode As String
            Dim strEncCode As String
            Dim strDecCode As String
            Dim strEncShow1 As String
            Dim strEncShow2 As String
            strCode = frmSmRwCode.txtSmRwCode_5.Text
            Dim cc As Integer
            ' RwCodeEnc is repeated until RwCodeDec of its output gives back the typed code, with
            ' at most 500 tries. After 500 tries the last encoding is shown as it stands. An empty
            ' code shows nothing.
            If Len(strCode) >= gi_One Then
                Do
                    strEncCode = RwCodeEnc(strCode)
                    strDecCode = RwCodeDec(strEncCode)
                    cc = cc + gi_One
                Loop Until ((strDecCode = strCode) Or cc >= 500)

                strEncShow1 = "  " & strEncCode
            Else
                strEncShow1 = ""
            End If
            '------------------------------------------
            gstrRdWrCodeKey = HexFormat(gbytCompanyCode) & HexFormat(gbytCompanyCode + 1) & HexFormat(gbytCompanyCode + 2)

            ' The counter is reset so the second loop gets its own 500 tries.
            cc = 0
            If Len(strCode) >= gi_One Then
                Do
                    strEncCode = RwCodeEnc(strCode)
                    strDecCode = RwCodeDec(strEncCode)
                    cc = cc + gi_One
                Loop Until ((strDecCode = strCode) Or cc >= 500)

                strEncShow2 = "  " & strEncCode
            Else
                strEncShow2 = ""
            End If

            ' gstrRdWrCodeKey is set back to its fixed text before returning; L0 does the same if
            ' an error strikes between the two assignments.
            gstrRdWrCodeKey = "RW_CODE_KEY_PLACEHOLDER"
            '-------------------------------------------
            RwComShowStatus(mstrSoftFace(1134) & strEncShow1 & " " & strEncShow2)
            DelayNms(2500, 1)
            Return False
        End If
        RwComShowStatus(mstrSoftFace(1125) & "...")
        ' RdRegionChk uses the same codes: 2 is no reply, 0 shows message 1198 and stops; any
        ' other value goes on.
        W3 = RdRegionChk()
        If W3 = 2 Then
            '通讯不上，提示
            RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
            DelayNms(500, 1)
            Return False
        ElseIf W3 = 0 Then
            RwComShowStatus(mstrSoftFace(1198))
            DelayNms(500, 1)
            Return False
        End If
        RwComShowStatus(mstrSoftFace(1125) & "......")
        ' A False result stops the write; the id bytes compared below sit in gbytRdAppIdVer,
        ' gbytRdIapIdVer, gbytRadioIdHigh and gbytRadioIdLow.
        bRet = RdIapAppIdShowVer(3)
        If bRet = False Then
            RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
            Return False
        End If

        '-------------------------------------------------------------
        If (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Then
            '51	T-7600U-UV, MAIN软件升级  G51  	D:\Item\BK4816\烧写文件\LQFP烧写\BK0144C6P_T-7600UV
            Dim strTmpE As String
            ' Only for model 181 with bits 4 and 5 of the configured low id equal to 01 (mask 0x3F
            ' And 0xF0 is 0x30): the name of a main image file comes from the Soft_Cfg section of
            ' the ini and is looked up in a fixed folder.
            strTmpE = ReadIni("Soft_Cfg", "T7600UV_Main_SoftVer")

            Dim strFileTmp As String
            strFileTmp = "D:\Item\BK4816\烧写文件\LQFP烧写\BK0144C6P_T-7600UV\" & strTmpE

            ' A missing file skips the load, and the image's upper half is compared with the radio
            ' as it already was.
            If (File.Exists(strFileTmp) = True) Then
                Dim bReadAllBytes() As Byte

                bReadAllBytes = My.Computer.FileSystem.ReadAllBytes(strFileTmp)
                ' Only a file of exactly 65536 bytes is used. Its checksum bytes are rewritten,
                ' then it becomes the second 64 KB of the image, addresses 0x10000 to 0x1FFFF.
                If (bReadAllBytes.Count = 65536) Then
                    Dim iChkSum As Integer
                    ' The checksum starts at 0x5AAD and adds every byte from giAPP_ADDR_START to
                    ' the byte before giAPP_CHK_ADDR_START. For example, bytes summing to 0x1234
                    ' give 0x6CE1.
                    iChkSum = &H5AAD
                    For W1 = giAPP_ADDR_START To (giAPP_CHK_ADDR_START - gi_One)
                        iChkSum = iChkSum + bReadAllBytes(W1)
                    Next

                    ' Bits 0 to 7 go to giAPP_CHK_ADDR_START and bits 8 to 15 to
                    ' giAPP_CHK_ADDR_END, so 0x6CE1 stores 0xE1 then 0x6C; Mod 0x10000 drops any
                    ' carry above 16 bits.
                    bReadAllBytes(giAPP_CHK_ADDR_START) = (iChkSum Mod &H100)
                    bReadAllBytes(giAPP_CHK_ADDR_END) = (iChkSum Mod &H10000) \ &H100

                    ' File offset n lands at image address 0x10000 + n, so the file fills the
                    ' whole upper half.
                    For W1 = 0 To &HFFFF
                        gbytMcuFlash(&H10000 + W1) = bReadAllBytes(W1)
                    Next

                    ShowT7600UvMainVer()
                End If
            End If

            ' After 0x1FFF4 to 0x1FFFF is read, gbytMcuFlashTmp is compared with the image. Any
            ' difference at offsets 3, 4, 5, 8 or 9 marks the upper half for writing. If those
            ' match, offsets 6 and 7 are compared as one number, 6 first, and a smaller value in
            ' gbytMcuFlashTmp marks it too. For example, 02/05 against 02/07 marks it, and 03/00
            ' against 02/07 does not.
            If PcReadFlashAddrDat(&H1FFF4, &H1FFFF, False, False) = True Then

                If (gbytMcuFlashTmp(&H1FFF4 + &H3S) <> gbytMcuFlash(&H1FFF4 + &H3S)) Or (gbytMcuFlashTmp(&H1FFF4 + &H4S) <> gbytMcuFlash(&H1FFF4 + &H4S)) Or (gbytMcuFlashTmp(&H1FFF4 + &H5S) <> gbytMcuFlash(&H1FFF4 + &H5S)) Or (gbytMcuFlashTmp(&H1FFF4 + &H8S) <> gbytMcuFlash(&H1FFF4 + &H8S)) Or (gbytMcuFlashTmp(&H1FFF4 + &H9S) <> gbytMcuFlash(&H1FFF4 + &H9S)) Then
                    '更新MAIN
                    bV20BtoF40 = True
                Else
                    If (gbytMcuFlashTmp(&H1FFF4 + &H6S) < gbytMcuFlash(&H1FFF4 + &H6S)) Then
                        bV20BtoF40 = True
                    ElseIf (gbytMcuFlashTmp(&H1FFF4 + &H6S) = gbytMcuFlash(&H1FFF4 + &H6S)) Then
                        If (gbytMcuFlashTmp(&H1FFF4 + &H7S) < gbytMcuFlash(&H1FFF4 + &H7S)) Then
                            bV20BtoF40 = True
                        End If
                    End If
                End If
            End If
        End If

        ' Model 115 with upper nibble 1 or 2 in the configured low id compares only the high id;
        ' the low id is not checked.
        If (gi_RADIO_MODEL = 115) And (((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or ((gbytRadioIdLow_Cfg And &HF0US) = &H20US)) Then
            If (gbytRadioIdHigh <> gbytRadioIdHigh_Cfg) Then
                RwComShowStatus(mstrSoftFace(123))

                ' The write goes past an id mismatch only when gbForceWriteAnySoft is True and
                ' chkRadioInfo_1 is not unchecked; otherwise it pauses 1 s and stops.
                If (gbForceWriteAnySoft = False) Or (frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Unchecked) Then
                    DelayNms(1000, 1)
                    Return False
                End If
            End If
        Else
            ' With gbAllowWrAllModel set, the radio ids are overwritten with the configured ones,
            ' so the mismatch test below cannot fire.
            If (gbAllowWrAllModel = True) Then
                gbytRadioIdHigh = gbytRadioIdHigh_Cfg
                gbytRadioIdLow = gbytRadioIdLow_Cfg
            End If

            ' A mismatch is a different high id, or, with chkRadioInfo_1 unchecked, a different
            ' upper nibble of the low id. For example, radio 0x16 against configured 0x12 both
            ' give 0x10 and pass, while 0x21 against 0x12 is a mismatch.
            If (gbytRadioIdHigh <> gbytRadioIdHigh_Cfg) Or ((frmRadioInfo.chkRadioInfo_1.Checked = False) And ((gbytRadioIdLow And &HF0US) <> (gbytRadioIdLow_Cfg And &HF0US))) Then

                ' On a mismatch, the listed model and configured-id pairs are still accepted:
                ' AddrInitOp is called and the write continues.
                If (gi_RADIO_MODEL = 102) And (gbytRadioIdHigh_Cfg = &H64US) And (gbytRadioIdLow_Cfg = &H11US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 102) And (gbytRadioIdHigh_Cfg = &H64US) And (gbytRadioIdLow_Cfg = &H16US) Or (gi_RADIO_MODEL = 102) And (gbytRadioIdHigh_Cfg = &H64US) And (gbytRadioIdLow_Cfg = &H89US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 102) And (gbytRadioIdHigh_Cfg = &H64US) And (gbytRadioIdLow_Cfg = &H18US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 102) And (gbytRadioIdHigh_Cfg = &H64US) And (gbytRadioIdLow_Cfg = &H13US) Then
                    'S1.6
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 103) And (gbytRadioIdHigh_Cfg = &H65US) And (gbytRadioIdLow_Cfg = &H11US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 103) And (gbytRadioIdHigh_Cfg = &H65US) And (gbytRadioIdLow_Cfg = &H12US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 110) And (gbytRadioIdHigh_Cfg = &H6CUS) And (gbytRadioIdLow_Cfg = &H11US) Then
                    AddrInitOp()
                ElseIf (gi_RADIO_MODEL = 116) And (gbytRadioIdHigh_Cfg = &H74US) And (gbytRadioIdLow_Cfg = &H11US) Then
                    AddrInitOp()
                ElseIf (((gi_RADIO_MODEL = 186) Or (gi_RADIO_MODEL = 191) Or (gi_RADIO_MODEL = 196) Or (gi_RADIO_MODEL = 175) Or (gi_RADIO_MODEL = 176))) And ((gbytRadioIdLow And &H3FS And &HF0US) = (gbytRadioIdLow_Cfg And &H3FS And &HF0US)) Then
                    '另外	K1, D60, K2, D89
                    AddrInitOp()
                Else
                    ' Models 186, 191, 196, 175 and 176 are also accepted when bits 4 and 5 of
                    ' both low ids agree; for example, 0x52 and 0x13 both give 0x10. Every other
                    ' mismatch reaches this status and stops unless forcing is allowed as above.
                    RwComShowStatus(mstrSoftFace(123))

                    If (gbForceWriteAnySoft = False) Or (frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Unchecked) Then
                        DelayNms(1000, 1)
                        Return False
                    End If
                End If
            End If
        End If

        '------------------------------------------------------
        If (gstrMcuSort <> "01A") And (gstrMcuSort <> "LYCG003") Then
            ' The voice step is skipped for MCU sorts 01A and LYCG003, and for models 39, 40 and
            ' 41 with upper nibble 1 in the configured low id.
            If (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0US) = &H10US) Then
                '不写英文串口普通标准串口
            Else
                RwComShowStatus(mstrSoftFace(1125) & ".........")

                ' A failed read of the voice chip sort range ends the write with False; after a
                ' good read, WriteAnVoice(False) runs.
                If (PcReadFlashAddrDat(giADDR_FIR_VOICE_CHIP_SORT_ADDR, giADDR_LAST_VOICE_CHIP_SORT_ADDR, False, False) = False) Then
                    Return False
                End If
                '-----------------------------------------------------
                WriteAnVoice(False)
            End If
        End If

        '------------------------------------------------------------

        frmRwCom.tmrRwCom_0.Enabled = False
        frmRwCom.picRwCom_0.Visible = False
        RwComShowStatus(mstrSoftFace(1125) & "............")
        ' At most two passes. Each pass tests whether the image matches the radio's application
        ' ids and, if not, may fetch and copy a matching image before the next test.
        For W2 = gi_One To gi_Two
            bAcFromBk = True
            ' bAcFromBk stays True only when the upper nibbles of read id bytes 0 and 1 are
            ' non-zero and the image agrees at app id start, app id end and version offsets 3 and
            ' 4. Any one miss clears it.
            If ((gbytRdAppIdVer(0) And &HF0US) = &H0US) Then
                bAcFromBk = False
            End If

            If ((gbytRdAppIdVer(1) And &HF0US) = &H0US) Then
                bAcFromBk = False
            End If

            If (gbytMcuFlash(giAPP_ID_ADDR_START) <> gbytRdAppIdVer(0)) Then
                bAcFromBk = False
            End If
            If (gbytMcuFlash(giAPP_ID_ADDR_END) <> gbytRdAppIdVer(1)) Then
                bAcFromBk = False
            End If
            If (gbytMcuFlash(giAPP_VER_ADDR_START + gi_Three) <> gbytRdAppIdVer(5)) Then
                bAcFromBk = False
            End If
            If (gbytMcuFlash(giAPP_VER_ADDR_START + gi_Four) <> gbytRdAppIdVer(6)) Then
                bAcFromBk = False
            End If
            '-------------------------------------------------------------------------
            If (bAcFromBk = True) Or (frmRadioInfo.chkRadioInfo_0.CheckState = CheckState.Unchecked) Or (frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked) Then
                Exit For
            End If

            ' A True result from FetchMainVerNewSoft ends the loop without copying anything.
            If (FetchMainVerNewSoft(gi_RADIO_MODEL, gbytRdAppIdVer(0), gbytRdAppIdVer(1)) = True) Then
                Exit For
            End If
            '---------------------------------------
            NewSoftFlash_CopyTo_McuFlash()
        Next
        strTmp = "Error: 004"
        If (gbAllowWrAllModel = False) Then
            ' Unless gbAllowWrAllModel is set, byte 6 of the read app id must equal the model
            ' number; for model 102 that byte must be 0x66. Forcing works as in the identity
            ' check.
            If (gbytRdAppIdVer(6) <> gi_RADIO_MODEL) Then
                RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
                If (gbForceWriteAnySoft = False) Or (frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Unchecked) Then
                    Return False
                End If
            End If
        End If

        '-------------------------------------------------------------
        strTmp = "Error: 006"
        ' The write time is set in the image before any range is queued, so it goes out with this
        ' write.
        RadioInfoSetWrTime()
        strTmp = "Error: 008"

        '-------------------------------------------------------------
        If (frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked) Then
            ' With chkRadioInfo_1 checked, the application area is written. For models 102
            ' (configured low id not 137), 103, 110 and 116, the top bit of the new image's first
            ' app id byte must match the top bit of the radio's low id. For example, new 0x81 with
            ' radio 0x11 blocks the write, and new 0x11 with radio 0x11 allows it.
            bTmp4 = True
            If (((gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg <> 137)) Or (gi_RADIO_MODEL = 103) Or (gi_RADIO_MODEL = 110) Or (gi_RADIO_MODEL = 116)) Then
                If (gbytNewSoftAppIdVer(0) >= &H80US) Then
                    If (gbytRadioIdLow < &H80US) Then
                        bTmp4 = False
                    End If
                Else
                    If (gbytRadioIdLow >= &H80US) Then  '开始加密过后，全部加密
                        bTmp4 = False
                    End If
                End If
            End If

            ' A visible and checked chkRadioInfo_6 forces the application write regardless of the
            ' test above.
            If (frmRadioInfo.chkRadioInfo_6.Visible = True) And (frmRadioInfo.chkRadioInfo_6.Checked = True) Then
                bTmp4 = True
            End If
        ElseIf (gbForceWriteThisUidSoft = True) And (gbytRadioIdHigh = gbytRadioIdHigh_Cfg) And (gbytRadioIdLow <> gbytRadioIdLow_Cfg) Then
            ' Runs when gbForceWriteThisUidSoft is set and the radio shares the configured high id
            ' but not the low id. An image is fetched for the configured low id, or for the
            ' radio's own low id on the pairs listed below, and copied only if newer.
            Dim bTmpFlag As Boolean
            Dim bytRadioIdLow_Tmp As Byte
            Dim bFetchSoft As Boolean

            ' bTmpFlag is True on both paths of this branch, so the fetch below always runs here.
            bTmpFlag = True
            bytRadioIdLow_Tmp = gbytRadioIdLow_Cfg

            bFetchSoft = False
            If (gi_RADIO_MODEL = 102) And (gbytRadioIdLow = &H81US) Then
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 102) And (gbytRadioIdLow = &H86US) Then 'S1.6  值班
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 102) And (gbytRadioIdLow = &H88US) Then   '777 8820
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 103) And (gbytRadioIdLow = &H81US) Then
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 103) And (gbytRadioIdLow = &H82US) Then
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 110) And (gbytRadioIdLow = &H81US) Then '白2 升加密
                bFetchSoft = True
            End If

            If (gi_RADIO_MODEL = 116) And (gbytRadioIdLow = &H81US) Then '黑1 升加密
                bFetchSoft = True
            End If

            If (bFetchSoft = True) Then
                bTmpFlag = True
                bytRadioIdLow_Tmp = gbytRadioIdLow
            End If
            '-----------------------------
            If (bTmpFlag = True) Then
                ' When FetchMainVerNewSoft returns False, bTmp4 is recomputed from version bytes
                ' 2, 3 and 4, compared most significant first. Only when all three are equal does
                ' extern byte 6 decide, and only if the radio's extern byte 6 is non-zero. For
                ' example, fetched 21/05/10 beats read 21/04/1F because byte 3 decides first.
                If (FetchMainVerNewSoft(gi_RADIO_MODEL, bytRadioIdLow_Tmp, gbytRadioIdHigh_Cfg) = False) Then
                    bTmp4 = False

                    If (gbytNewSoftAppIdVer(2) > gbytRdAppIdVer(2)) Then
                        bTmp4 = True
                    ElseIf (gbytNewSoftAppIdVer(2) = gbytRdAppIdVer(2)) Then
                        If (gbytNewSoftAppIdVer(3) > gbytRdAppIdVer(3)) Then
                            bTmp4 = True
                        ElseIf (gbytNewSoftAppIdVer(3) = gbytRdAppIdVer(3)) Then
                            If (gbytNewSoftAppIdVer(4) > gbytRdAppIdVer(4)) Then
                                bTmp4 = True
                            ElseIf (gbytNewSoftAppIdVer(4) = gbytRdAppIdVer(4)) Then
                                If (gbytNewSoftAppIdVer_Extern(6) > gbytRdAppIdVer_Extern(6)) And (gbytRdAppIdVer_Extern(6) <> 0) Then
                                    bTmp4 = True
                                End If
                            End If
                        End If
                    End If

                    ' The fetched image is copied into gbytMcuFlash only when it is newer;
                    ' otherwise the image is left as it was and bTmp4 stays False.
                    If (bTmp4 = True) Then
                        NewSoftFlash_CopyTo_McuFlash()
                    End If
                End If
            End If
        ElseIf (frmRadioInfo.chkRadioInfo_0.CheckState <> CheckState.Unchecked) And (bAcFromBk = True) Then
            ' Runs when chkRadioInfo_0 is not unchecked and the image already matches the radio's
            ' ids. Each read version byte is range-checked: byte 2 from 0x10 to 0x99, the low
            ' nibble of byte 3 from 1 to 0xD, byte 5 from 0x10 to 0xF0. Any miss marks the radio's
            ' version invalid.
            bVerValid = True
            bytLogo = gbytRdAppIdVer(2)
            If (bytLogo < &H10US) Or (bytLogo > &H99US) Then
                bVerValid = False
            End If
            bytNewVerTmp(0) = bytLogo
            bytLogo = gbytRdAppIdVer(3)
            If (bytLogo And &HFS) > &HDUS Then
                bVerValid = False
            ElseIf (bytLogo And &HFS) = &H0US Then
                bVerValid = False
            End If
            bytNewVerTmp(1) = bytLogo

            bytLogo = gbytRdAppIdVer(4)
            ' Bit 5 is cleared before the test, so byte 4 must give 1 to 0x1F. For example, 0x25
            ' gives 0x05 and passes, 0x20 gives 0 and fails, and 0x40 stays 0x40 and fails.
            If (bytLogo And &HDFUS) = &H0US Then
                bVerValid = False
            ElseIf (bytLogo And &HDFUS) > &H1FUS Then
                bVerValid = False
            End If
            bytNewVerTmp(2) = bytLogo

            bytLogo = gbytRdAppIdVer(5)
            If (bytLogo < &H10US) Or (bytLogo > &HF0US) Then
                bVerValid = False
            End If
            bytNewVerTmp(3) = bytLogo

            ' Byte 6 is copied without a range check.
            bytNewVerTmp(4) = gbytRdAppIdVer(6)
            '-------------------------------------------------------------------------
            bVerNewer = False

            ' This is the same ordered comparison as in the forced-uid branch, but against the
            ' saved copy of the radio's bytes.
            If (FetchMainVerNewSoft(gi_RADIO_MODEL, gbytRdAppIdVer(0), gbytRdAppIdVer(1)) = False) Then
                If (gbytNewSoftAppIdVer(2) > bytNewVerTmp(0)) Then
                    bVerNewer = True
                ElseIf (gbytNewSoftAppIdVer(2) = bytNewVerTmp(0)) Then
                    If (gbytNewSoftAppIdVer(3) > bytNewVerTmp(1)) Then
                        bVerNewer = True
                    ElseIf (gbytNewSoftAppIdVer(3) = bytNewVerTmp(1)) Then
                        If (gbytNewSoftAppIdVer(4) > bytNewVerTmp(2)) Then
                            bVerNewer = True
                        ElseIf (gbytNewSoftAppIdVer(4) = bytNewVerTmp(2)) Then
                            If (gbytNewSoftAppIdVer_Extern(6) > gbytRdAppIdVer_Extern(6)) And (gbytRdAppIdVer_Extern(6) <> 0) Then
                                bVerNewer = True
                            End If
                        End If
                    End If
                End If
            End If
            '--------------------------------
            If (bVerValid = False Or bVerNewer = True) And (gbSoftHaveNewVer = True) Then
                NewSoftFlash_CopyTo_McuFlash()
                '---------------------------------------
                strTemp = ChkMcuFlash()
                If (strTemp <> "") Then
                    ShowComStatus(strTemp)
                    Return False
                End If
                bTmp4 = True
            End If
        End If

        If (bTmp4 = True) Then
            Dim bTmpFlag As Boolean

            ' CBool of the check state is False only for Unchecked; Checked and Indeterminate both
            ' give True.
            bTmpFlag = CBool(frmRadioInfo.chkRadioInfo_1.CheckState)

            If ((bAcFromBk = True) Or (bTmpFlag = True)) And (gbWr_4816_APP = True) Then
                ' The application area is queued only with bAcFromBk or chkRadioInfo_1, and
                ' gbWr_4816_APP. The last 0x400 bytes are queued before the rest. For example,
                ' with an end of 0xFFFF, 0xFC00 to 0xFFFF goes first, then the start up to 0xFBFF.
                RdWrGrpAddrOp_SetAddr(giAPP_ADDR_END - &H3FFUS, giAPP_ADDR_END)
                RdWrGrpAddrOp_SetAddr(giAPP_ADDR_START, giAPP_ADDR_END - &H400US)
                strTmp = "Error: 010"
            End If
        End If

        ' The adjust-mode area is queued whenever its flag is set, independent of the firmware
        ' decision above.
        If (gbWr_4816_ADJMODE = True) Then
            RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)
            strTmp = "Error: 011"
        End If

        ' The rent block is 32 bytes and is queued whenever cboSmConfig_52 is visible. When both
        ' rent combos are at index 0, its first five bytes are zeroed first.
        If ((frmSmConfig.cboSmConfig_52.Visible = True)) Then
            If ((frmSmConfig.cboSmConfig_52.SelectedIndex = gi_Zero) And (frmSmConfig.cboSmConfig_Rent_0.SelectedIndex = gi_Zero)) Then
                gbytMcuFlash(giADDR_FIR_RENT_TIME + gi_Zero) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + gi_One) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + gi_Two) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + gi_Three) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + gi_Four) = 0
            End If
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_RENT_TIME, giADDR_FIR_RENT_TIME + 31)
        End If
        ' The 32-byte company-only parameter block goes out only while the dealer password box is
        ' enabled.
        If (frmSmRwCode.cboDealerPsd.Enabled = True) Then
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
            strTmp = "Error: 011-123"
        End If
        ' The upper 64 KB flagged by the model 181 comparison is queued here in one range.
        If (bV20BtoF40 = True) Then
            RdWrGrpAddrOp_SetAddr(&H10000, &H1FFFF)
        End If
        '-------------------------------------------------------------------------
        '电台出厂时带有IAP，却又烧写BOOT软件，为了清除IAP，所以要全片擦不同的地址
        If ((gi_RADIO_MODEL = 192) And (gbytRadioIdLow_Cfg = &H11US)) Or ((gi_RADIO_MODEL = 193) And (gbytRadioIdLow_Cfg = &H11US)) Then
            ' The IAP area is queued for models 192 and 193 with configured low id 0x11 when byte
            ' 3 of the IAP id is below 0xA3 and the app's byte 3 is at or above it; for example,
            ' 0xA2 and 0xA5 qualifies.
            If (gbytRdIapIdVer(3) < &HA3US And gbytRdAppIdVer(3) >= &HA3US) Then
                RdWrGrpAddrOp_SetAddr(giIAP_ADDR_START, giIAP_ADDR_END)
            End If
        End If
        '-------------------------------------------------------------------------
        'IAP
        If (gi_RADIO_MODEL = 105) And (gbytRadioIdLow_Cfg And &HF0US) = &H20US Then
            ' For model 105 with upper nibble 2, offset 0x0B of the set-mode area is set to 0x0B
            ' in the image before the set-mode range is considered.
            gbytMcuFlash(giSETMOMDE_ADDR_START + &HBS) = &HBS
        End If
        '-------------------------------------------------------------------------
        If (gbWr_4816_SETMODE = True) Then
            RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
            strTmp = "Error: 012"
            If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                '同时也建立出厂设置的备份区
                For W2 = gi_Zero To (giSETMOMDE_BK_ADDR_END - giSETMOMDE_BK_ADDR_START)
                    ' Each backup byte at offset n takes set-mode byte n from the company init
                    ' image when gbCompanyInitHaveFile is set, else from the current image. n runs
                    ' from 0 to giSETMOMDE_BK_ADDR_END - giSETMOMDE_BK_ADDR_START.
                    If (gbCompanyInitHaveFile = True) Then
                        gbytMcuFlash(W2 + giSETMOMDE_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giSETMOMDE_ADDR_START)
                    Else
                        gbytMcuFlash(W2 + giSETMOMDE_BK_ADDR_START) = gbytMcuFlash(W2 + giSETMOMDE_ADDR_START)
                    End If

                Next
                '同时也建立出厂设置的备份区
                RdWrGrpAddrOp_SetAddr(giSETMOMDE_BK_ADDR_START, giSETMOMDE_BK_ADDR_END)
                strTmp = "Error: 012_1"
            End If
        End If

        If (gbRdWrJmpPwdStatus = True) Then
            ' Start + 0x80 inclusive makes 0x81 (129) bytes of extra channel parameters.
            RdWrGrpAddrOp_SetAddr(giCHINFO_EXTRA_PARA_ADDR_START, giCHINFO_EXTRA_PARA_ADDR_START + &H80US)
        End If
        '------------------------------------------------------

        If (gbWrCdWave = True) Then
            '只烧写行编辑过的地方
            If ((giCdWaveFirAddr > &H1400US) And (giCdWaveLastAddr > giCdWaveFirAddr)) Then
                ' Needs a first address above 0x1400 and a last address above the first. The loop
                ' walks 4 KB blocks from giCdWaveFirAddr to the block holding the last address
                ' minus one; for example, 0x20000 to 0x23000 visits 0x20000, 0x21000 and 0x22000.
                For iTmp2 = giCdWaveFirAddr To giCdWaveLastAddr - gi_One Step &H1000US
                    bTmp3 = True
                    For iTmp1 = gi_Zero To &HFFFUS
                        If (gbytMcuFlash(iTmp2 + iTmp1) <> &HFFUS) Then
                            bTmp3 = False
                            Exit For
                        End If
                    Next
                    '------------------------------------------
                    If (bTmp3 = True) Then
                        ' A block whose 4096 bytes are all 0xFF gets only its first 16 bytes
                        ' queued; a single other byte queues the whole block.
                        RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFUS)
                    Else
                        RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFFFUS)
                    End If
                Next
                strTmp = "Error: 012_1_0"
            End If
        Else
            ' Without gbWrCdWave, each block in the range still gets its first 16 bytes queued.
            If (giCdWaveLastAddr > giCdWaveFirAddr) Then
                For iTmp2 = giCdWaveFirAddr To giCdWaveLastAddr - gi_One Step &H1000US
                    RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFUS)
                Next
            End If
        End If
        '--------------------------------------------------------

        If (gbWrCdWaveBk = True) And (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
            ' The backup wave area follows the same rules and also needs chkRadioInfo_2 checked;
            ' otherwise only 16 bytes per block are queued.
            If ((giCdWaveBkFirAddr > &H1400US) And (giCdWaveBkLastAddr > giCdWaveBkFirAddr)) Then
                For iTmp2 = giCdWaveBkFirAddr To giCdWaveBkLastAddr - gi_One Step &H1000US
                    bTmp3 = True
                    For iTmp1 = gi_Zero To &HFFFUS
                        If (gbytMcuFlash(iTmp2 + iTmp1) <> &HFFUS) Then
                            bTmp3 = False
                            Exit For
                        End If
                    Next
                    '------------------------------------------
                    If (bTmp3 = True) Then
                        RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFUS)
                    Else
                        RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFFFUS)
                    End If
                Next
                strTmp = "Error: 012_1_1"
            End If
        Else
            If (giCdWaveBkLastAddr > giCdWaveBkFirAddr) Then
                For iTmp2 = giCdWaveBkFirAddr To giCdWaveBkLastAddr - gi_One Step &H1000US
                    RdWrGrpAddrOp_SetAddr(iTmp2, iTmp2 + &HFUS)
                Next
            End If
        End If
        '------------------------------------------------------

        If (frmSmRwCode.chkSmRwCode_2.Checked = True) Then
            ' The 256-byte company region block goes out only when chkSmRwCode_2 is checked.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION, giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + 255)
            strTmp = "Error: 012_3"
        End If
        If (gbWr_4816_DATTEMP = True) Then
            RdWrGrpAddrOp_SetAddr(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
            strTmp = "Error: 013"
        End If

        '-----------------------------------------------------------
        If ((gi_RADIO_MODEL = 40) And (gbytRadioIdLow_Cfg And &HF0US) = &H10US) Then
            ' For model 40 with upper nibble 1, the QFN32 data area is queued when chkRadioInfo_5
            ' is checked or JudgeQfn32RdPcVer returns True.
            If (frmRadioInfo.chkRadioInfo_5.Checked = True) Or (JudgeQfn32RdPcVer() = True) Then
                RdWrGrpAddrOp_SetAddr(giX18_QFN32_DATA_ADDR_FIR, giX18_QFN32_DATA_ADDR_LAST)
            End If
        End If

        '---------------------------------------------------------
        If (gbWr_4816_CHINFO = True) Then
            Dim bShowBrowseTbl As Boolean

            ' bShowBrowseTbl decides whether the browse data that sits beside the channel data is
            ' queued in each branch below.
            If (gbShowCtdcsCode_ChCol = True) Or (gbShowSpeCode_ChCol = True) Then
                bShowBrowseTbl = True
            Else
                bShowBrowseTbl = False
            End If

            ' Model 40 with upper nibble 1 takes the empty branch, so it queues no channel ranges.
            If ((gi_RADIO_MODEL = 40) And (gbytRadioIdLow_Cfg And &HF0US) = &H10US) Then
            ElseIf (gi_RADIO_MODEL = 115) And (((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or ((gbytRadioIdLow_Cfg And &HF0US) = &H20US)) Then
                ' Model 115 queues 0x21 bytes in each channel partition; the second partition
                ' starts 0x2000 above the first, and the backup and browse areas follow the same
                ' split.
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H20US)
                '第二分区
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START + &H2000US, giCHINFO_ADDR_START + &H2000US + &H20US)

                ' The loop fills the whole backup area, but only the same short ranges as the
                ' channel data are queued from it.
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H20US)
                    '第二分区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START + &H2000US, giCHINFO_BK_ADDR_START + &H2000US + &H20US)
                    strTmp = "Error: 014-0"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H10US)
                    RdWrGrpAddrOp_SetAddr(giADDR_B_FIR_SCR_CTDCS_SPE, giADDR_B_FIR_SCR_CTDCS_SPE - gi_One + &H10US)
                End If
            ElseIf (gi_RADIO_MODEL = 103) And (gbytRadioIdLow_Cfg = &H12US) Then
                '65-18
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1000US)
                '第二分区
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START + &H2000US, giCHINFO_ADDR_START + &H3000US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1000US)
                    '第二分区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START + &H2000US, giCHINFO_BK_ADDR_START + &H3000US)
                    strTmp = "Error: 014-0"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H800US)
                    RdWrGrpAddrOp_SetAddr(giADDR_B_FIR_SCR_CTDCS_SPE, giADDR_B_FIR_SCR_CTDCS_SPE - gi_One + &H800US)
                End If
            ElseIf (gi_RADIO_MODEL = 200) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Then
                ' Start + 0x18E0 inclusive is 0x18E1 bytes. The browse range ends one byte early,
                ' so it is exactly 0xC70 bytes: 199 channels of 32 bytes against 199 entries of 16
                ' bytes.
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H18E0US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H18E0US)
                    strTmp = "Error: 014-0"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HC70US)
                End If
            ElseIf (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg = &H13US) Then
                'K500
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H400US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H400US)
                    strTmp = "Error: 014-0"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H200US)
                End If
            ElseIf (gi_RADIO_MODEL = 106) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 113) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 118) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 171) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 172) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 174) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 174) And ((gbytRadioIdLow_Cfg And &HF0US) = &H20US) Or (gi_RADIO_MODEL = 174) And ((gbytRadioIdLow_Cfg And &HF0US) = &H30US) Or (gi_RADIO_MODEL = 174) And ((gbytRadioIdLow_Cfg And &HF0US) = &H40US) Or ((gi_RADIO_MODEL = 171) And (gbytRadioIdLow_Cfg = &H21US)) Or ((gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = &H12US)) Or ((gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = &H21US)) Or ((gi_RADIO_MODEL = 170) And (gbytRadioIdLow_Cfg And &HF0US) = &H20US) Then
                ' For these models the channel range is 0x201 bytes and the browse range 0x100
                ' bytes, half the channel length as in the other branches.
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H200US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H200US)
                    strTmp = "Error: 014-0"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H100US)
                End If

            ElseIf ((gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3FS) = &H15US)) Or ((gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3FS) = &H1AS)) Then
                'D60 K1
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-0"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 105) And ((gbytRadioIdLow_Cfg And &HF0US) = &H20US) Then  'U8825
                ' Model 105 with upper nibble 2 queues 0xA01 bytes of channels and 0x500 bytes of
                ' browse data.
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &HA00US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &HA00US)
                    strTmp = "Error: 014-1"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H500US)
                End If
            ElseIf (gi_RADIO_MODEL = 189) And (gbytRadioIdLow_Cfg = &H21US) Then
                '101 D8 A4 B5   & C00	D8
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H200US)
                '第二分区
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START + &H2000US, giCHINFO_ADDR_START + &H2200US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H200US)
                    '第二分区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START + &H2000US, giCHINFO_BK_ADDR_START + &H2200US)
                    strTmp = "Error: 014-1"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H100US)
                    RdWrGrpAddrOp_SetAddr(giADDR_B_FIR_SCR_CTDCS_SPE, giADDR_B_FIR_SCR_CTDCS_SPE - gi_One + &H100US)
                End If
            ElseIf (gi_RADIO_MODEL = 189) And (gbytRadioIdLow_Cfg = &H22US) Then
                'A10 101 C00   202双显  202 D60   211
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H2C0US)
                '第二分区
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START + &H2000US, giCHINFO_ADDR_START + &H22C0US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H2C0US)
                    '第二分区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START + &H2000US, giCHINFO_BK_ADDR_START + &H22C0US)
                    strTmp = "Error: 014-1"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H160US)
                    RdWrGrpAddrOp_SetAddr(giADDR_B_FIR_SCR_CTDCS_SPE, giADDR_B_FIR_SCR_CTDCS_SPE - gi_One + &H160US)
                End If
            ElseIf (gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H16US) Or (gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H89US) Then
                'S1.6双显  S1.6双显
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &HC00US)

                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &HC00US)
                    strTmp = "Error: 014-1"
                End If

                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H600US)
                End If
            ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3FS) = &H13US) Then
                'S11	显示屏(标准	温度),ID-3示例: 76-19 K1流星白4 升加密
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1400US)
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1400US)
                    strTmp = "Error: 014-1"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HA00US)
                End If
            ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3FS) = &H14US) Then
                'S11	4K0晶头,76-20
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F60US)
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        ' This branch always copies from the current image, even when a company
                        ' init file is loaded.
                        gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F60US)
                    strTmp = "Error: 014-1"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFB0US)
                End If
            ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3FS) = &H15US) Then
                'X5 黑4&双头  17-18  D60
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    '同时也建立出厂设置的备份区
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)

                    strTmp = "Error: 014-1"
                End If
                '同时也建立静态页浏览数据的备份区
                For W2 = giADDR_A_FIR_SCR_CTDCS_SPE To (giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                    gbytMcuFlash(W2) = &HFFUS
                Next
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
            ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3FS) = &H17US) Then
                'S11	76-23
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H18US) Then
                '17-30
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H1BS) Then
                '17-30
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H2DS) Then
                '17-45
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H30US) Then
                '17-30
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H13US) Or (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H1CS) Then
                'S18	1/4V30超强待机-标准 PYSH-17
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1900US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1900US)
                    strTmp = "Error: 014-1678"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HC80US)
                End If
            ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H22US) Then
                'S18	1/4V30超强待机-标准
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F40US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F40US)
                    strTmp = "Error: 014-1678222"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFA0US)
                End If
            ElseIf (gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3FS) = &H13US) Or (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H21US) Or (gi_RADIO_MODEL = 208) And ((gbytRadioIdLow_Cfg And &H3FS) = &H12US) Or (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3FS) = &H12US) Then
                'S8	1/4V30-标准		195-60  462.450MHz转远程126
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &HA00US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If

                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &HA00US)
                    strTmp = "Error: 014-1"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H500US)
                End If
            ElseIf (gi_RADIO_MODEL = 192) And (gbytRadioIdLow_Cfg = &H11US) Or (gi_RADIO_MODEL = 193) And (gbytRadioIdLow_Cfg = &H11US) Then
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H20US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H20US)
                    strTmp = "Error: 014-1"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H10US)
                End If
            ElseIf ((gi_RADIO_MODEL = 109) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or ((gi_RADIO_MODEL = 101) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or (gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = &H11US) Or ((gi_RADIO_MODEL = 108) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Then
                'WAP P10	P0/E0	U11	FT-20	3A7A K0升(过V50)
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &HC60US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &HC60US)
                    strTmp = "Error: 014-2"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H630US)
                End If
            ElseIf ((gi_RADIO_MODEL = 112) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or ((gi_RADIO_MODEL = 188) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or ((gi_RADIO_MODEL = 114) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Then
                'E10	U12	K1	P20
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H1F60US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H1F60US)
                    strTmp = "Error: 014-2"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HFB0US)
                End If
            ElseIf (gi_RADIO_MODEL = 102) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 103) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 104) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 107) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or ((gi_RADIO_MODEL = 110) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or (gi_RADIO_MODEL = 111) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or ((gi_RADIO_MODEL = 116) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US)) Or (gi_RADIO_MODEL = 105) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 170) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Then
                'S1.6 S1.7  S3	S3	S4	S5	S8	黑4  462.450MHz转远程126  白4
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H18E0US)
                '同时也建立出厂设置的备份区
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H18E0US)
                    strTmp = "Error: 014-3"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &HC70US)
                End If
            ElseIf (giChGrpTotal_ExtGrp_Cnt > 0) Then
                ' For extended groups, the channel counts come from the group list; a group
                ' flagged as VFO in the VFO list uses 0xFB (251) instead.
                Dim arrGrp(3) As Integer
                '-------------------------------------------------------
                arrGrp(0) = arrgiChGrpTotal_ExtGrp_ChNoList(0)
                arrGrp(1) = arrgiChGrpTotal_ExtGrp_ChNoList(1)
                arrGrp(2) = arrgiChGrpTotal_ExtGrp_ChNoList(2)
                arrGrp(3) = arrgiChGrpTotal_ExtGrp_ChNoList(3)
                '------------------------------------------------------
                If (arrgiChGrpTotal_ExtGrp_VfoList(0) = gi_One) Then
                    arrGrp(0) = &HFBUS
                End If
                If (arrgiChGrpTotal_ExtGrp_VfoList(1) = gi_One) Then
                    arrGrp(1) = &HFBUS
                End If
                '-------------------------------------------------------
                If (giChGrpTotal_ExtGrp_Cnt = gi_One) Then
                    ' With one group the range is 32 bytes per channel. For example, 100 channels
                    ' give start to start + 0xC80, and browse data 0x640 bytes.
                    RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H20US * arrGrp(0))

                    If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                        For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                            If (gbCompanyInitHaveFile = True) Then
                                gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                            Else
                                gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                            End If
                        Next
                        RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H20US * arrGrp(0))
                        strTmp = "Error: 014-1678"
                    End If

                    If (bShowBrowseTbl = True) Then
                        '同时也建立静态页浏览数据的备份区
                        RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H10US * arrGrp(0))
                    End If
                ElseIf (giChGrpTotal_ExtGrp_Cnt = gi_Two) Then
                    RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_START + &H20US * arrGrp(0))
                    ' With two groups, 0x20 * (0x100 + n) equals 0x2000 + 0x20 * n, so the second
                    ' range covers n channels in the second partition; for n = 10 it ends at start
                    ' + 0x2140.
                    RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START + &H2000US, giCHINFO_ADDR_START + &H20US * (&H100US + arrGrp(1)))

                    If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                        '同时也建立出厂设置的备份区
                        For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                            If (gbCompanyInitHaveFile = True) Then
                                gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                            Else
                                gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                            End If
                        Next
                        '同时也建立出厂设置的备份区
                        RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_START + &H20US * arrGrp(0))
                        RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START + &H2000US, giCHINFO_BK_ADDR_START + &H20US * (&H100US + arrGrp(1)))
                        strTmp = "Error: 014-0"
                    End If
                    If (bShowBrowseTbl = True) Then
                        '同时也建立静态页浏览数据的备份区
                        RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_SCR_CTDCS_SPE, giADDR_A_FIR_SCR_CTDCS_SPE - gi_One + &H10US * arrGrp(0))
                        RdWrGrpAddrOp_SetAddr(giADDR_B_FIR_SCR_CTDCS_SPE, giADDR_B_FIR_SCR_CTDCS_SPE - gi_One + &H10US * arrGrp(1))
                    End If
                Else
                    ' Any group count other than 1 or 2 shows the message and queues no channel
                    ' ranges.
                    MsgBox("Error 240601_155701")
                End If
            Else
                ' Every other model queues the full channel area, the full backup area and the
                ' full browse table.
                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
                strTmp = "Error: 014"
                If (frmRadioInfo.chkRadioInfo_2.Checked = True) Then
                    '同时也建立出厂设置的备份区
                    For W2 = gi_Zero To (giCHINFO_BK_ADDR_END - giCHINFO_BK_ADDR_START)
                        If (gbCompanyInitHaveFile = True) Then
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash_CompanyInit(W2 + giCHINFO_ADDR_START)
                        Else
                            gbytMcuFlash(W2 + giCHINFO_BK_ADDR_START) = gbytMcuFlash(W2 + giCHINFO_ADDR_START)
                        End If
                    Next
                    RdWrGrpAddrOp_SetAddr(giCHINFO_BK_ADDR_START, giCHINFO_BK_ADDR_END)
                    strTmp = "Error: 014-4"
                End If
                If (bShowBrowseTbl = True) Then
                    '同时也建立静态页浏览数据的备份区
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)
                End If
            End If
        End If

        '-------------------------------------------------------
        If (frmAdj4816.chkAdj4816_3.Checked = True) Then
            ' The Unicode glyph area is filled from the 16x16 Chinese font or from
            ' FetchEncryptedDatChsChar, depending on the radio button, then queued.
            If (frmAdj4816.radSs_ChsFont.Checked = True) Then
                FetchChsZm1616()
            Else
                FetchEncryptedDatChsChar()
            End If
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ZM_UNICODE, giADDR_LAST_ZM_UNICODE)
            strTmp = "Error: 015-001"
        End If
        '-------------------------------------------------------
        If (frmAdj4816.chkAdj4816_4.Checked = True) Then
            ' The 8x16 ASCII font area is queued as it stands in the image.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ASCII_8_16, giADDR_LAST_ASCII_8_16)
            strTmp = "Error: 015-002"
        End If
        '-------------------------------------------------------
        If (frmGw3650.chkGw3650_4.Checked = True) Or (gbWr_PocCfg = True) Then
            ' The POC setup and account areas go out when chkGw3650_4 is checked or gbWr_PocCfg is
            ' set.
            RdWrGrpAddrOp_SetAddr(giPOC_SETMODE_ADDR_FIR, giPOC_SETMODE_ADDR_LAST)
            RdWrGrpAddrOp_SetAddr(giPOC_ACCOUNT_ADDR_FIR, giPOC_ACCOUNT_ADDR_LAST)
            strTmp = "Error: 015-002-POC-0"
        End If
        ' The POC EQ extension needs both the visible group box and gbWr_PocCfg.
        If (frmGw3650.grbGw3650_6.Visible = True) And (gbWr_PocCfg = True) Then
            RdWrGrpAddrOp_SetAddr(giPOC_EQ_EXT_ADDR_FIR, giPOC_EQ_EXT_ADDR_LAST)
            strTmp = "Error: 015-002-POC-1"
        End If
        '-------------------------------------------------------
        If (frmAdj4816.chkAdj4816_10.Checked = True) And ((gi_RADIO_MODEL = 194) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 194) And ((gbytRadioIdLow_Cfg And &HF0US) = &H20US) Or (gi_RADIO_MODEL = 195) And ((gbytRadioIdLow_Cfg And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 192) And (gbytRadioIdLow_Cfg = &H12US) Or (gi_RADIO_MODEL = 193) And (gbytRadioIdLow_Cfg = &H12US) Or (gi_RADIO_MODEL = 175) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 179) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 198) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 181) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 178) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 184) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 183) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (((gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS) = &H19S))) Or (gi_RADIO_MODEL = 199) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 204) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 205) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 202) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or ((gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H30US)) Or ((gi_RADIO_MODEL = 203) And ((gbytRadioIdLow_Cfg And &H3FS) = &H11US)) Or ((gi_RADIO_MODEL = 206) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US)) Or (gi_RADIO_MODEL = 208) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US) Or (gi_RADIO_MODEL = 207) Or ((gi_RADIO_MODEL = 204) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US)) Or ((gi_RADIO_MODEL = 177) And ((gbytRadioIdLow_Cfg And &H3FS And &HF0US) = &H10US))) Then
            ' For the listed models, with chkAdj4816_10 checked, the sequence area is first filled
            ' from gbytMcuFlashTmp if a fixed blank file exists and FetchFileDecChkDec accepts it.
            ' CharString_Hz1616Asc0816 runs either way before the area is queued.
            If File.Exists("D:\Item\BK4816\Set\Blank_194_R8_816_1616_Seq_0x00112000_0x00113FFF.la194") Then
                If FetchFileDecChkDec("D:\Item\BK4816\Set\Blank_194_R8_816_1616_Seq_0x00112000_0x00113FFF.la194") Then
                    For W2 = giADDR_HZ1616_ASC816_SEQ_FIR To giADDR_HZ1616_ASC816_SEQ_LAST
                        gbytMcuFlash(W2) = gbytMcuFlashTmp(W2)
                    Next
                End If
            End If

            CharString_Hz1616Asc0816()

            RdWrGrpAddrOp_SetAddr(giADDR_HZ1616_ASC816_SEQ_FIR, giADDR_HZ1616_ASC816_SEQ_LAST)
            strTmp = "Error: 015-003-111"
        End If
        '-------------------------------------------------------
        If (frmRadioInfo.chkRadioInfo_3.Checked = True) Then
            Dim strPath As String
            ' The icon folder is named by the configured ids as two hex digits each; high 0x64 and
            ' low 0x16 give Icon\6416\.
            strPath = Application.StartupPath & "\Icon\" & FormatString_Left(Hex(gbytRadioIdHigh_Cfg), "0", 2) & FormatString_Left(Hex(gbytRadioIdLow_Cfg), "0", 2) & "\"
            If Directory.Exists(strPath) = True Then
                ' IconToDat_SetAddr runs only when the folder exists; IconImage_FetchDat runs in
                ' both cases.
                IconToDat_SetAddr(strPath)
            End If
            IconImage_FetchDat()

            ' A power-on picture is copied only when the picture box is visible and chkRadioInfo_7
            ' is enabled, visible and checked.
            If (frmRadioInfo.picRadioInfo_0.Visible = True) And (frmRadioInfo.chkRadioInfo_7.Enabled = True) And (frmRadioInfo.chkRadioInfo_7.Visible = True) And (frmRadioInfo.chkRadioInfo_7.Checked = True) Then
                If (gstrWrExtPicSort = "BMP") Then
                    If (giWrExtPicSizeRow = 64) And (giWrExtPicSizeCol = 128) Then
                        ' XOR with 255 flips every bit; for example, 0x0F becomes 0xF0. XOR with 0
                        ' copies the byte unchanged.
                        Dim DradioCtlUnit8 As Byte
                        If (frmRadioInfo.chkRadioInfo_8.Checked = True) Then
                            DradioCtlUnit8 = 255   '翻转黑白
                        Else
                            DradioCtlUnit8 = gi_Zero
                        End If

                        ' The 0x400-byte bitmap is written twice, at the picture start and 0x400
                        ' above it.
                        For W2 = giADDR_FIR_POWON_BMP To (giADDR_FIR_POWON_BMP + &H3FFUS)
                            gbytMcuFlash(W2) = arrgbytBmpFileBuf_128_64(W2 - giADDR_FIR_POWON_BMP) Xor DradioCtlUnit8
                        Next

                        For W2 = giADDR_FIR_POWON_BMP + &H400US To (giADDR_FIR_POWON_BMP + &H7FFUS)
                            gbytMcuFlash(W2) = arrgbytBmpFileBuf_128_64(W2 - giADDR_FIR_POWON_BMP - &H400US) Xor DradioCtlUnit8
                        Next
                    End If
                ElseIf (gstrWrExtPicSort = "JPG") Then
                    If (giWrExtPicSizeRow = 128) And (giWrExtPicSizeCol = 160) Then
                        ' The 160x128 JPG buffer is copied whole to both the ENG and CHS picture
                        ' addresses.
                        For W2 = gi_Zero To (arrgbytJpgFileBuf_160_128.Count - gi_One)
                            gbytMcuFlash(W2 + giADDR_FIR_POWON_ENG_JPG) = arrgbytJpgFileBuf_160_128(W2)
                        Next

                        For W2 = gi_Zero To (arrgbytJpgFileBuf_160_128.Count - gi_One)
                            gbytMcuFlash(W2 + giADDR_FIR_POWON_CHS_JPG) = arrgbytJpgFileBuf_160_128(W2)
                        Next
                    End If

                    ' A 128x128 JPG is handled the same way from its own buffer.
                    If (giWrExtPicSizeRow = 128) And (giWrExtPicSizeCol = 128) Then
                        For W2 = gi_Zero To (arrgbytJpgFileBuf_128_128.Count - gi_One)
                            gbytMcuFlash(W2 + giADDR_FIR_POWON_ENG_JPG) = arrgbytJpgFileBuf_128_128(W2)
                        Next

                        For W2 = gi_Zero To (arrgbytJpgFileBuf_128_128.Count - gi_One)
                            gbytMcuFlash(W2 + giADDR_FIR_POWON_CHS_JPG) = arrgbytJpgFileBuf_128_128(W2)
                        Next
                    End If
                End If
            End If
        End If
        '-----------------------------------------------------
        SetAddr_GroupNameUserName()
        ' PcSetRstRwCodeOp(0) runs before WriteFlash and PcSetRstRwCodeOp(1) after it, so the two
        ' calls bracket the transfer.
        PcSetRstRwCodeOp(gi_Zero)
        strTmp = "Error: 018"
        '-----------------------------------------------------
        If (frmSmRwCode.chkSmRwCode_0.Checked = True) Or (frmSmRwCode.chkSmRwCode_1.Checked = True) Then
            ' The 256-byte read/write code block is queued when either code box is checked.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_READ_WRITE_CODE, giADDR_FIR_READ_WRITE_CODE + &HFFUS)
            strTmp = "Error: 018-1"
        End If
        If (gbWr_Only_Pc_Date = True) Then
            ' The flag works once: it is cleared here, and the queue is emptied. Only the 4 KB
            ' from set-mode start + 0x1000 to + 0x1FFF is then written, and every range queued
            ' above is dropped.
            gbWr_Only_Pc_Date = False
            RdWrGrpAddrOp_ClrBuf()
            RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START + &H1000US, giSETMOMDE_ADDR_START + &H1FFFUS)
            strTmp = "Error: 018-2"
        End If
        '-----------------------------------------------------
        RwComWriteFlash = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
        ' The return value is whatever WriteFlash reports for the queued ranges.
        strTmp = "Error: 019"
        PcSetRstRwCodeOp(gi_One)
        strTmp = "Error: 020"
        ' The display and auto-receive flags saved at the top are restored, then the port is
        ' closed.
        gbComAutoRx = bTmp5
        gbShowInTbl = bTmp1
        gbShowComProgress = bTmp2
        ClosePort()

        Exit Function
L0:
        ' The code key is reset on the error path too, in case the error struck while the company
        ' key was set.
        gstrRdWrCodeKey = "RW_CODE_KEY_PLACEHOLDER"
        ' The reported text ends with strTmp, the last breadcrumb set before the error.
        ShowErr("modRwCom->RwComWriteFlash  " & strTmp)
        gbComAutoRx = bTmp5
        gbShowInTbl = bTmp1
        gbShowComProgress = bTmp2
        ClosePort()
        Return False
    End Function

    ''' <summary>
    ''' Reads the radio into the flash image. It checks the link, the read code and the firmware ids,
    ''' then lists the flash ranges to read from the gbRd_4816_* flags, gbRd_PocCfg and the
    ''' company options, and returns the result of ReadFlash, which copies the read into
    ''' gbytMcuFlash and refreshes the screens. Every failed check returns False before ReadFlash
    ''' is reached. The display flags and gbComAutoRx saved at the top are put back at every end.
    ''' </summary>
    Public Function RwComReadFlash() As Boolean
        Dim bTmp1 As Boolean
        Dim bTmp2 As Boolean
        Dim bTmp5 As Boolean
        Dim W3 As Integer
        Dim strTmp As String

        ' Any runtime error jumps to L0, which reports strTmp, the last step passed.
        On Error GoTo L0

        ' strTmp starts at 000 so an error before the first check still reports a step.
        strTmp = "Error: 000"
        bTmp1 = gbShowInTbl
        bTmp2 = gbShowComProgress
        gbShowInTbl = False
        gbShowComProgress = False
        bTmp5 = gbComAutoRx
        gbComAutoRx = False
        ' The result starts False, so every GoTo L1 before ReadFlash returns False.
        RwComReadFlash = False

        frmRwCom.prgRwCom_0.Value = gi_Zero
        ' The queue is emptied so only ranges added by this read are fetched.
        RdWrGrpAddrOp_ClrBuf()
        '-----------------------------------------------
        strTmp = "Error: 001"
        RwComShowStatus(mstrSoftFace(1125))
        If AutoSelPort() = False Then
            RwComShowStatus(mstrSoftFace(1132) & mstrSoftFace(1130))
            ' L1 restores the flags, empties the queue and closes the port, the same cleanup as
            ' after a good read.
            GoTo L1
        End If
        strTmp = "Error: 002"
        RwComShowStatus(mstrSoftFace(1125) & "...")
        ' Result 2 means no reply and 0 means the read code did not pass; both stop here. The
        ' code typed in txtSmRwCode_4 is shown encoded for the second case.
        W3 = RdWrCodeComChk(0)
        If W3 = 2 Then
            '通讯不上，提示
            RwComShowStatus(mstrSoftFace(1132) & mstrSoftFace(1130))
            DelayNms(500, 1)
            GoTo L1
        ElseIf W3 = 0 Then
            RwComShowStatus(mstrSoftFace(1133) & "  " & RawStrSeqToEncStrSeq(frmSmRwCode.txtSmRwCode_4.Text))
            DelayNms(2500, 1)
            GoTo L1
        End If
        strTmp = "Error: 003"
        RwComShowStatus(mstrSoftFace(1125) & "......")
        ' A False id read stops before any range is queued.
        If RdIapAppIdShowVer(3) = False Then
            RwComShowStatus(mstrSoftFace(1132) & mstrSoftFace(1130))
            GoTo L1
        End If
        '-----------------------------------------------
        strTmp = "Error: 004"
        ' Each area is queued only when its read flag is set; the flags are independent.
        If (gbRd_4816_APP = True) Then
            RdWrGrpAddrOp_SetAddr(giAPP_ADDR_START, giAPP_ADDR_END)
        End If
        If (gbRd_4816_ADJMODE = True) Then
            RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)
        End If
        If (gbRd_4816_SETMODE = True) Then
            RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
        End If
        If (gbRd_4816_DATTEMP = True) Then
            RdWrGrpAddrOp_SetAddr(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
        End If
        If (gbRd_4816_CHINFO = True) Then
            RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
            If (gbShowCtdcsCode_ChCol = True) Or (gbShowSpeCode_ChCol = True) Then
                RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)
            End If
            ' Group and user names are queued only together with the channel area.
            SetAddr_GroupNameUserName()
        End If
        strTmp = "Error: 005"
        ' The same 32-byte rent and dealer blocks and the 256-byte region block that
        ' RwComWriteFlash writes.
        If (frmSmConfig.cboSmConfig_52.Visible = True) Then
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_RENT_TIME, giADDR_FIR_RENT_TIME + 31)
        End If
        ' The dealer and region blocks are queued on every read, unlike the write side, which
        ' needs a form option for each.
        RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
        RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION, giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + 255)
        ' The POC setup and account areas use the same test as the write, with gbRd_PocCfg in
        ' place of gbWr_PocCfg.
        If (frmGw3650.chkGw3650_4.Checked = True) Or (gbRd_PocCfg = True) Then
            RdWrGrpAddrOp_SetAddr(giPOC_SETMODE_ADDR_FIR, giPOC_SETMODE_ADDR_LAST)
            RdWrGrpAddrOp_SetAddr(giPOC_ACCOUNT_ADDR_FIR, giPOC_ACCOUNT_ADDR_LAST)
        End If
        If (frmGw3650.grbGw3650_6.Visible = True) And (gbRd_PocCfg = True) Then
            RdWrGrpAddrOp_SetAddr(giPOC_EQ_EXT_ADDR_FIR, giPOC_EQ_EXT_ADDR_LAST)
        End If
        '-----------------------------------------------
        strTmp = "Error: 006"
        ' ReadFlash is given the temp-data range, and its result becomes the return value.
        RwComReadFlash = ReadFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
L1:
        gbComAutoRx = bTmp5
        gbShowInTbl = bTmp1
        gbShowComProgress = bTmp2
        ' The queue is emptied after the read so a later write starts clean.
        RdWrGrpAddrOp_ClrBuf()
        ClosePort()

        Exit Function
L0:
        ' The error path reports the breadcrumb and does the same cleanup as L1, returning False.
        ShowErr("modRwCom->RwComReadFlash  " & strTmp)
        gbComAutoRx = bTmp5
        gbShowInTbl = bTmp1
        gbShowComProgress = bTmp2
        RdWrGrpAddrOp_ClrBuf()
        ClosePort()
        Return False
    End Function

    ''' <summary>
    ''' Makes sure a serial port is open for a read or write. The port already open, or the port
    ''' set in gstrPortName, is kept. Otherwise GetAvailableComPorts lists the ports again and each
    ''' is tried in turn; the first that opens becomes gstrPortName. Returns False when none opens,
    ''' with gstrPortName as it was.
    ''' </summary>
    Public Function AutoSelPort() As Boolean
        Dim i As Integer
        Dim strPortNameBk As String

        On Error GoTo ErrHandler

        ' An already open port is kept without changing gstrPortName.
        If frmPcCom.comCommun.IsOpen = True Then
            Return True
        End If
        ' OpenPort is tried first with the current gstrPortName.
        If OpenPort() = True Then
            Return True
        End If

        ' The old name is saved so a failed scan leaves gstrPortName as it was.
        strPortNameBk = gstrPortName
        GetAvailableComPorts()
        ' An empty port list skips the loop and goes straight to the failure message.
        For i = 0 To gstrComPortList.Count - 1
            gstrPortName = gstrComPortList(i)
            If OpenPort() = True Then
                HintComProcess("自动选择串口: " & gstrPortName)
                Return True
            End If
        Next

        ' No port opened, so the saved name is put back.
        gstrPortName = strPortNameBk
        HintComProcess("自动选择串口:打开串口失败!")
        Return False

ErrHandler:
        ' Any runtime error reports and returns False; gstrPortName may then hold the last name
        ' tried.
        ShowErr("modRwCom->AutoSelPort")
        Return False
    End Function

    ''' <summary>
    ''' Picks what the next write to the radio carries. Device 1 is the Chinese font: the font file of
    ''' the sort chosen on frmAdj4816 (GetSelectedFontSort, GetFontFileName) goes into the Unicode
    ''' glyph area giADDR_FIR_ZM_UNICODE to giADDR_LAST_ZM_UNICODE, cut at its end as FetchChsZm1616
    ''' does, and that area is queued for the write. Another device queues nothing. Returns False
    ''' when the file can't be read.
    ''' </summary>
    Public Function SelectDevice(ByVal iDevice As Integer) As Boolean
        Dim i As Integer
        Dim bytZm() As Byte

        On Error GoTo Err_

        If iDevice = 1 Then
            ' The file name comes from the font sort selected on frmAdj4816 and is read from the
            ' program folder.
            bytZm = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath & "\" & GetFontFileName(GetSelectedFontSort()))
            For i = 0 To bytZm.Count - 1
                ' Bytes past giADDR_LAST_ZM_UNICODE are dropped, so a file longer than the area is
                ' cut at its end.
                If (giADDR_FIR_ZM_UNICODE + i > giADDR_LAST_ZM_UNICODE) Then
                    Exit For
                End If
                ' Addresses below MCU_FLASH_CNT go to gbytMcuFlash. Addresses at or above it go to
                ' gbytMcuFlash_Extern, indexed by the same full address.
                If (giADDR_FIR_ZM_UNICODE + i < MCU_FLASH_CNT) Then
                    gbytMcuFlash(giADDR_FIR_ZM_UNICODE + i) = bytZm(i)
                Else
                    gbytMcuFlash_Extern(giADDR_FIR_ZM_UNICODE + i) = bytZm(i)
                End If
            Next i
            ' The whole glyph area is queued even when the file is shorter than the area.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ZM_UNICODE, giADDR_LAST_ZM_UNICODE)
        End If

        ' A device other than 1 reaches here with nothing queued and still returns True.
        Return True
Err_:
        ShowErr("modRwCom->SelectDevice")
        Return False
    End Function

End Module
