Imports System.IO.Ports

Partial Module modRwCom

#Region "432/805-->升至或降至->256  无CPS的写校准参数修改版本  code end"

#Region "Code for 4816/5888 adjust Prgram start 160328 modified"
    ''' <summary>
    ''' iOpSort 1 reads and shows the IAP block, 2 the APP block, 3 both. It returns False only when
    ''' a flash read fails or a runtime error is raised. An ID block that stays invalid after both
    ''' passes is not shown, yet the result is still True.
    ''' </summary>
    Public Function RdIapAppIdShowVer(ByVal iOpSort As Integer) As Boolean
        'RdIapAppIdShowVer=1, 读IAP_ID&版本号, 并显示版本号   '2011-07-26

        On Error GoTo ErrHandler

        Dim j As Integer, j1 As Integer, j_Start As Integer, j_End As Integer

        Dim bErr As Boolean

        '2015-05-20 11:41:39 增加最后的读写过程中的缓冲区清零处理, 清配对特殊结构的读写缓冲区
        Call RdWrGrpAddrOp_ClrBuf()

        ' In the LYCG003 layout the read starts 7 bytes (4 + 3) before the ID start. Array index 9
        ' is therefore ID start + 2, the same byte that the other layout checks as index 2.
        If (gstrMcuSort = "LYCG003") Then
            bErr = False
            ' Each block is read at most twice. The loop stops on the first pass that validates. A
            ' pass with iOpSort excluding this block leaves bErr False, so it also stops at once.
            For j = 0 To 1 '2015-04-14 15:35:05 修改
                If (iOpSort = 1 Or iOpSort = 3) Then
                    '读IAP_ID显示IAP版本号
                    j_Start = giIAP_ID_ADDR_START - (4 + 3)
                    j_End = giIAP_CHK_ADDR_END
                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If

                    For j1 = 0 To (gbytRdIapIdVer_LYC.Count - 1)
                        gbytRdIapIdVer_LYC(j1) = gbytMcuFlashTmp(giIAP_ID_ADDR_START - (4 + 3) + j1)
                    Next
                    ' The byte must lie in 16..153, because 9 Or (9 << 4) = &H99 = 153.
                    If (gbytRdIapIdVer_LYC(9) < 16) Or (gbytRdIapIdVer_LYC(9) > (9 Or (9 << 4))) Then
                        bErr = True
                    End If
                    ' Only the low nibble is checked here; it must be 1..12. The high nibble is
                    ' ignored.
                    If ((gbytRdIapIdVer_LYC(10) And &HF) < 1) Or ((gbytRdIapIdVer_LYC(10) And &HF) > 12) Then
                        bErr = True
                    End If
                    ' When bit &H20 is set it is masked off before the 1..31 test, so &H25 passes
                    ' as 5. Any other high bits stay in, so &HE5 gives &HC5 = 197 and fails.
                    If (gbytRdIapIdVer_LYC(11) And &H20) Then
                        If ((gbytRdIapIdVer_LYC(11) And &HDF) < 1) Or ((gbytRdIapIdVer_LYC(11) And &HDF) > 31) Then
                            bErr = True
                        End If
                    Else
                        If (gbytRdIapIdVer_LYC(11) < 1) Or (gbytRdIapIdVer_LYC(11) > 31) Then
                            bErr = True
                        End If
                    End If
                    If bErr = False Then
                        Call ShowRdIapVer()
                    End If
                End If
                If (bErr = False) Then
                    Exit For
                End If
                ' bErr is reset so the second pass judges only its own read.
                bErr = False
            Next
        Else
            bErr = False
            For j = 0 To 1 '2015-04-14 15:35:05 修改
                If (iOpSort = 1 Or iOpSort = 3) Then
                    '读IAP_ID显示IAP版本号
                    j_Start = (giIAP_ID_ADDR_START And &HFFFFFFF0)   '条件式汇编程序 对应的起始地址
                    j_End = giIAP_CHK_ADDR_END

                    ' This first read starts at the ID start rounded down to a 16-byte boundary,
                    ' so &H1234 begins at &H1230. gbytMcuFlashTmp is indexed by absolute address,
                    ' so every copy adds the start address.
                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If
                    '额外的数据部分
                    For j1 = 0 To (gbytRdIapIdVer_Extern.Count - 1)
                        gbytRdIapIdVer_Extern(j1) = gbytMcuFlashTmp(j1 + j_Start)
                    Next
                    '原来的数据部分
                    j_Start = giIAP_ID_ADDR_START   '条件式汇编程序 对应的起始地址
                    j_End = giIAP_CHK_ADDR_END
                    ' The second read starts at the exact ID start. gbytRdIapIdVer index 0 is that
                    ' address, and bytes 2, 3 and 4 are validated.
                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If

                    For j1 = 0 To (gbytRdIapIdVer.Count - 1)
                        gbytRdIapIdVer(j1) = gbytMcuFlashTmp(j1 + giIAP_ID_ADDR_START)
                    Next
                    If (gbytRdIapIdVer(2) < 16) Or (gbytRdIapIdVer(2) > (9 Or (9 << 4))) Then
                        bErr = True
                    End If
                    If ((gbytRdIapIdVer(3) And &HF) < 1) Or ((gbytRdIapIdVer(3) And &HF) > 12) Then
                        bErr = True
                    End If
                    If gbytRdIapIdVer(4) And &H20 Then
                        If ((gbytRdIapIdVer(4) And &HDF) < 1) Or ((gbytRdIapIdVer(4) And &HDF) > 31) Then
                            bErr = True
                        End If
                    Else
                        If (gbytRdIapIdVer(4) < 1) Or (gbytRdIapIdVer(4) > 31) Then
                            bErr = True
                        End If
                    End If
                    ' On an invalid block the low radio ID byte is swapped within one pair:
                    ' 17/129, 22/134, 24/136 or 18/130, each pair &H70 apart. Only the pair chosen
                    ' by model and configured ID is used. The model/ID combinations are all
                    ' distinct, so at most one swap runs. A low byte outside its pair is left
                    ' unchanged.
                    If bErr Then
                        '无效，自动初始化radio_id
                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 17) Then
                            '17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 22) Then
                            '22/134切换
                            If (gbytRadioIdLow = 22) Then
                                gbytRadioIdLow = 134
                            ElseIf (gbytRadioIdLow = 134) Then
                                gbytRadioIdLow = 22
                            End If
                        End If
                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 24) Then
                            '24/136切换
                            If (gbytRadioIdLow = 24) Then
                                gbytRadioIdLow = 136
                            ElseIf (gbytRadioIdLow = 136) Then
                                gbytRadioIdLow = 24
                            End If
                        End If

                        If (gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 17) Then
                            '17/129 切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        If (gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 18) Then
                            '18/130 切换
                            If (gbytRadioIdLow = 18) Then
                                gbytRadioIdLow = 130
                            ElseIf (gbytRadioIdLow = 130) Then
                                gbytRadioIdLow = 18
                            End If
                        End If
                        If (gi_RADIO_MODEL = 110 And gbytRadioIdHigh_Cfg = &H6C And gbytRadioIdLow_Cfg = 17) Then
                            'Radio_id=6c11  17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        If (gi_RADIO_MODEL = 116 And gbytRadioIdHigh_Cfg = 116 And gbytRadioIdLow_Cfg = 17) Then
                            'Radio_id=7411  17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        ' AddrInitOp runs after the swap, so the second pass reads again under the
                        ' new radio ID.
                        Call AddrInitOp()
                    End If
                    If bErr = False Then
                        Call ShowRdIapVer()
                    End If
                End If
                If (bErr = False) Then
                    Exit For
                End If
                bErr = False
            Next
        End If

        If (gstrMcuSort = "LYCG003") Then
            bErr = False
            For j = 0 To 1 '2015-04-14 15:35:05 修改
                If (iOpSort = 2 Or iOpSort = 3) Then
                    '读APP_ID显示APP版本号
                    j_Start = giAPP_ID_ADDR_START - (4 + 3)
                    ' Only 16 bytes are read here, ending at start + 15.
                    j_End = j_Start + 15
                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If

                    For j1 = 0 To (gbytRdAppIdVer_LYC.Count - 1)
                        gbytRdAppIdVer_LYC(j1) = gbytMcuFlashTmp(giAPP_ID_ADDR_START - (4 + 3) + j1)
                    Next
                    ' Company is the first byte of the 16-byte read, 7 before the APP ID start.
                    ' Model is the next byte, 6 before it.
                    gbytTordavikRdCompany = gbytMcuFlashTmp(giAPP_ID_ADDR_START - (4 + 3))
                    gbytTordavikRdModel = gbytMcuFlashTmp(giAPP_ID_ADDR_START - (4 + 2))
                    If (gbytRdAppIdVer_LYC(9) < 16) Or (gbytRdAppIdVer_LYC(9) > (9 Or (9 << 4))) Then
                        bErr = True
                    End If
                    If ((gbytRdAppIdVer_LYC(10) And &HF) < 1) Or ((gbytRdAppIdVer_LYC(10) And &HF) > 12) Then
                        bErr = True
                    End If
                    If (gbytRdAppIdVer_LYC(11) And &H20) Then
                        If ((gbytRdAppIdVer_LYC(11) And &HDF) < 1) Or ((gbytRdAppIdVer_LYC(11) And &HDF) > 31) Then
                            bErr = True
                        End If
                    Else
                        If (gbytRdAppIdVer_LYC(11) < 1) Or (gbytRdAppIdVer_LYC(11) > 31) Then
                            bErr = True
                        End If
                    End If
                    If bErr = False Then
                        Call ShowRdAppVer()
                    End If
                End If
                If (bErr = False) Then
                    Exit For
                End If
                bErr = False
            Next
        Else
            bErr = False
            For j = 0 To 1 '2015-04-14 15:35:05 修改
                If (iOpSort = 2 Or iOpSort = 3) Then
                    ' Same two-read scheme as the IAP block: first from the 16-byte-aligned start,
                    ' then from the exact start.
                    j_Start = (giAPP_ID_ADDR_START And &HFFFFFFF0)    '条件式汇编程序 对应的起始地址
                    j_End = giAPP_CHK_ADDR_END

                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If

                    '额外的静态数据存储
                    For j1 = 0 To (gbytRdAppIdVer_Extern.Count - 1)
                        gbytRdAppIdVer_Extern(j1) = gbytMcuFlashTmp(j1 + j_Start)
                    Next
                    j_Start = giAPP_ID_ADDR_START  '条件式汇编程序 对应的起始地址
                    j_End = giAPP_CHK_ADDR_END
                    If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                        Return False
                    End If

                    For j1 = 0 To (gbytRdAppIdVer.Count - 1)
                        gbytRdAppIdVer(j1) = gbytMcuFlashTmp(j1 + giAPP_ID_ADDR_START)
                    Next
                    If (gbytRdAppIdVer(2) < 16) Or (gbytRdAppIdVer(2) > (9 Or (9 << 4))) Then
                        bErr = True
                    End If
                    If ((gbytRdAppIdVer(3) And &HF) < 1) Or ((gbytRdAppIdVer(3) And &HF) > 12) Then
                        bErr = True
                    End If
                    If gbytRdAppIdVer(4) And &H20 Then
                        If ((gbytRdAppIdVer(4) And &HDF) < 1) Or ((gbytRdAppIdVer(4) And &HDF) > 31) Then
                            bErr = True
                        End If
                    Else
                        If (gbytRdAppIdVer(4) < 1) Or (gbytRdAppIdVer(4) > 31) Then
                            bErr = True
                        End If
                    End If
                    ' Same radio ID pair swap as for the IAP block, followed by AddrInitOp before
                    ' the retry.
                    If bErr Then
                        '无效，自动初始化radio_id
                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 17) Then
                            '17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If

                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 22) Then
                            '22/134切换
                            If (gbytRadioIdLow = 22) Then
                                gbytRadioIdLow = 134
                            ElseIf (gbytRadioIdLow = 134) Then
                                gbytRadioIdLow = 22
                            End If
                        End If
                        If (gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 100 And gbytRadioIdLow_Cfg = 24) Then
                            '24/136切换
                            If (gbytRadioIdLow = 24) Then
                                gbytRadioIdLow = 136
                            ElseIf (gbytRadioIdLow = 136) Then
                                gbytRadioIdLow = 24
                            End If
                        End If

                        If (gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 17) Then
                            '17/129 切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        If (gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 18) Then
                            '18/130 切换
                            If (gbytRadioIdLow = 18) Then
                                gbytRadioIdLow = 130
                            ElseIf (gbytRadioIdLow = 130) Then
                                gbytRadioIdLow = 18
                            End If
                        End If
                        If (gi_RADIO_MODEL = 110 And gbytRadioIdHigh_Cfg = &H6C And gbytRadioIdLow_Cfg = 17) Then
                            'Radio_id=6c11  17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        If (gi_RADIO_MODEL = 116 And gbytRadioIdHigh_Cfg = 116 And gbytRadioIdLow_Cfg = 17) Then
                            'Radio_id=7411  17/129切换
                            If (gbytRadioIdLow = 17) Then
                                gbytRadioIdLow = 129
                            ElseIf (gbytRadioIdLow = 129) Then
                                gbytRadioIdLow = 17
                            End If
                        End If
                        Call AddrInitOp()
                    End If
                    If bErr = False Then
                        Call ShowRdAppVer()
                    End If
                End If
                If (bErr = False) Then
                    Exit For
                End If
                bErr = False
            Next
        End If

        ' This runs regardless of iOpSort. It applies only to model 40 when the high nibble of the
        ' configured low ID byte is 1, that is &H10..&H1F.
        If (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16) Then
            ' This is the last 16 bytes ending at giX18_QFN32_DATA_ADDR_LAST inclusive, last - 15
            ' .. last.
            j_Start = giX18_QFN32_DATA_ADDR_LAST - (16 - 1)
            j_End = giX18_QFN32_DATA_ADDR_LAST
            If PcReadFlashAddrDat(j_Start, j_End, False, False) = False Then
                Return False
            End If
            For j1 = 0 To 15
                gbytRdQfn32Ver(j1) = gbytMcuFlashTmp(giX18_QFN32_DATA_ADDR_LAST - (16 - 1) + j1)
                gbytShowQfn32Ver(j1) = gbytRdQfn32Ver(j1)
            Next
            Call ShowQfn32Ver()
        End If
        Return True
' Any runtime error in the reads or copies lands here and the function returns False.
ErrHandler:
        Call ShowErr("modRwCom->RdIapAppIdShowVer")
        Return False
    End Function

    Public Function AnDatStatusDet() As Integer
        ' This always returns 1.
        Return (1) '2014-06-11 12:38:40
    End Function

    ''' <summary>
    ''' Returns 2 when the flash read fails and 0 when the region name differs. It returns 1
    ''' otherwise, including for every model other than 103 with a &amp;H1x low ID.
    ''' </summary>
    Public Function RdRegionChk() As Integer
        ' RdRegionChk=1, 地区码检测正确!    正确的地区

        Dim j As Integer, ij As Integer

        Dim strRegionName As String

        Dim bytFirRegionTmp(0 To 256 - 1) As Byte
        Dim bBakReadFlash As Boolean

        bBakReadFlash = False

        Dim j1 As Integer, j2 As Integer, j3 As Integer

        If (gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = 16) Then
            '区域数据读取
            If PcReadFlashAddrDat(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION, (giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + 255), False, True) = False Then
                Return (2)
            End If
            For j1 = 0 To (255)    '仅仅读写fir_only 建立bak数组 2016-04-08 13:57:52
                bytFirRegionTmp(j1) = gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + j1)
            Next

            ' The freshly read 256 bytes are put into gbytMcuFlash only for the DatToShowInfo
            ' call. The previous bytes are saved first so they can be put back.
            For j1 = 0 To (255)
                gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + j1) = gbytMcuFlashTmp(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + j1)
            Next
            bBakReadFlash = True
            strRegionName = DatToShowInfo(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION, 255)
            frmSmRwCode.txtSmRwCode_9.Text = strRegionName

            '恢复原来的数据
            For j1 = 0 To (255)
                ' gbytMcuFlash ends as it was before the region check.
                gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION + j1) = bytFirRegionTmp(j1)
            Next

            ' An empty region name, or chkSmRwCode_2 checked, always passes.
            If (strRegionName <> "") And (frmSmRwCode.chkSmRwCode_2.Checked = False) Then
                If (strRegionName <> frmSmRwCode.txtSmRwCode_8.Text) Then
                    Return (0)
                End If
            End If
        End If
        Return (1)
    End Function

    ''' <summary>
    ''' Returns 2 when the flash read fails. iRdWrChk 0 checks the block at offset 0 and 1 the block
    ''' at offset 32.
    ''' </summary>
    Public Function RdWrCodeComChk(ByVal iRdWrChk As Integer) As Integer '2014-02-24 13:26:27
        ' 用写入和读取密码比较来判断是否匹配
        ' RdWrCodeComChk=0, 密码比较不匹配!
        ' RdWrCodeComChk=1, 密码匹配

        Dim j As Integer
        Dim f_Start As Integer, f_End As Integer

        Dim bEqu As Boolean, j1 As Integer, ichk As Integer, jTemp As Integer

        '读取操作密码
        f_Start = (giADDR_FIR_READ_WRITE_CODE + 0)
        f_End = f_Start + (256 - 1)
        If PcReadFlashAddrDat(f_Start, f_End, False, True) = False Then
            Return (2)
        End If
        ' The whole 256-byte area is copied into gbytMcuFlash before SmRwCodeShowRwCode.
        For j = f_Start To f_End
            gbytMcuFlash(j) = gbytMcuFlashTmp(j)
        Next
        Call SmRwCodeShowRwCode() '2016-07-28 08:59:44

        For j = 0 To UBound(mstrUniversalPsd, 1)
            ' In Visual Basic a string compared with Nothing equals "", so both unset and empty
            ' entries are skipped.
            If (mstrUniversalPsd(j) <> Nothing) Then
                ' A universal password in either text box returns 1 before any checksum or code
                ' comparison. Boxes 2 and 3 count only when their checkbox is ticked.
                If (BrataLio.frmSmRwCode.txtSmRwCode_0.Text = mstrUniversalPsd(j)) Or ((BrataLio.frmSmRwCode.txtSmRwCode_2.Text = mstrUniversalPsd(j)) And frmSmRwCode.chkSmRwCode_0.Checked) Then
                    Return 1
                End If
                If (BrataLio.frmSmRwCode.txtSmRwCode_1.Text = mstrUniversalPsd(j)) Or ((BrataLio.frmSmRwCode.txtSmRwCode_3.Text = mstrUniversalPsd(j)) And frmSmRwCode.chkSmRwCode_1.Checked) Then
                    Return 1
                End If
            End If
        Next

        ' The checksum is &H5A9D plus the 16 code bytes. At most that is 23197 + 16 * 255 = 27277
        ' = &H6A8D, so the high byte fits CByte.
        jTemp = &H5A9D
        ichk = f_Start
        If (iRdWrChk = 1) Then
            ichk += 32
        End If
        For j1 = 0 To 15
            jTemp += gbytMcuFlashTmp(ichk + j1)
        Next
        bEqu = False
        ' The checksum is stored high byte first at offsets 16 and 17.
        If (CByte(jTemp \ &H100) = gbytMcuFlashTmp(ichk + 16)) And (CByte(jTemp Mod &H100) = gbytMcuFlashTmp(ichk + 17)) Then
            bEqu = True
        End If
        ' A block whose checksum does not match is accepted and returns 1.
        If (bEqu = False) Then
            Return 1
        End If
        Dim bEqualCode As Boolean = False '读写密码读取一致
        bEqualCode = True
        ' All 18 bytes are compared: 16 code bytes plus the 2 checksum bytes.
        For j1 = 0 To 17
            If gbytMcuFlashTmp(ichk + j1) <> gbytRdWrCode(iRdWrChk, j1) Then
                bEqualCode = False
                Exit For
            End If
        Next
        If (bEqualCode = False) Then
            ' Without the matching checkbox, a differing code means no match.
            If (iRdWrChk = 0) Then
                If (BrataLio.frmSmRwCode.chkSmRwCode_0.Checked = False) Then
                    Return (0)
                End If
            Else
                If (BrataLio.frmSmRwCode.chkSmRwCode_1.Checked = False) Then
                    Return (0)
                End If
            End If
            ' With the checkbox ticked, the flash may instead hold the new code, compared on all
            ' 18 bytes.
            For j1 = 0 To 17 '2014-02-20 12:08:13
                If gbytMcuFlashTmp(ichk + j1) <> gbytRdWrNewCode(iRdWrChk, j1) Then
                    Return (0)
                End If
            Next
        End If
        Return (1)
    End Function

    ''' <summary>
    ''' Only the blocks whose checkbox is ticked are touched. The checkboxes must be the same at
    ''' reset as at set; otherwise a block is restored from a backup that was never filled.
    ''' </summary>
    Public Function PcSetRstRwCodeOp(ByVal iOp As Integer) As Boolean
        ' iOp=0, 备份原来的读写密码, 设置新的读写密码
        ' iOp=1, Reset最初的密码

        Dim j As Integer
        Dim iAddrRwCode As Integer


        '读取操作密码
        iAddrRwCode = (giADDR_FIR_READ_WRITE_CODE + 0)
        ' Any iOp other than 0 restores.
        If (iOp = 0) Then
            If (BrataLio.frmSmRwCode.chkSmRwCode_0.Checked) Then
                For j = 0 To 18 - 1
                    gbytPcRdWrCode_Bk(0, j) = gbytMcuFlash(iAddrRwCode + j)
                    gbytMcuFlash(iAddrRwCode + j) = gbytRdWrNewCode(0, j)
                Next
            End If
            If (BrataLio.frmSmRwCode.chkSmRwCode_1.Checked) Then
                For j = 0 To 18 - 1
                    gbytPcRdWrCode_Bk(1, j) = gbytMcuFlash(iAddrRwCode + 32 + j)
                    ' The second code block sits 32 bytes after the first, matching the offset
                    ' used in RdWrCodeComChk.
                    gbytMcuFlash(iAddrRwCode + 32 + j) = gbytRdWrNewCode(1, j)
                Next
            End If
        Else
            If (BrataLio.frmSmRwCode.chkSmRwCode_0.Checked) Then
                For j = 0 To 18 - 1
                    gbytMcuFlash(iAddrRwCode + j) = gbytPcRdWrCode_Bk(0, j)
                Next
            End If
            If (BrataLio.frmSmRwCode.chkSmRwCode_1.Checked) Then
                For j = 0 To 18 - 1
                    gbytMcuFlash(iAddrRwCode + 32 + j) = gbytPcRdWrCode_Bk(1, j)
                Next
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' iOp 0 saves the set-mode area and any other value writes it back. The length is set by
    ''' arrgbytSetModeBk.Count.
    ''' </summary>
    Public Function PcSetRstSetModeOp(ByVal iOp As Integer) As Boolean
        Dim j As Integer
        If (iOp = 0) Then '备切换
            For j = 0 To (arrgbytSetModeBk.Count - 1)
                arrgbytSetModeBk(j) = gbytMcuFlash(giSETMOMDE_ADDR_START + j)
            Next
        Else
            For j = 0 To (arrgbytSetModeBk.Count - 1)
                gbytMcuFlash(giSETMOMDE_ADDR_START + j) = arrgbytSetModeBk(j)
            Next
        End If
        Return True
    End Function

    Public Function RwComShowStatus(ByVal strStatus As String) As Boolean
        '''2011-12-31 21:44:05 
        frmRwCom.lblRwCom_0.Text = strStatus
        BrataLio.frmAdj4816.lblAdj4816_0.Text = strStatus '''2011-12-13
        BrataLio.frmMultiMain.toollblPercent.Text = strStatus '2013-04-22 13:35:48
        If (gstrMcuSort = "LYCG003") Then
            ' The LYCG003 info label is updated only while it is visible.
            If (frmRadioInfo.lblRadioInfo_23.Visible) Then
                frmRadioInfo.lblRadioInfo_23.Text = strStatus
            End If
        End If

        Call modMultiMain.MultiMainShowComStatus(strStatus) '显示阶段状态 2011-07-02
        If (gbRd_PocCfg Or gbWr_PocCfg Or frmGw3650.chkGw3650_4.Checked) Then
            frmGw3650.lblGw3650_6.Text = strStatus '2015-01-22 13:59:32
            ' Disabling the timer and enabling it again restarts the 20000 ms countdown from this
            ' status update.
            frmGw3650.tmrShowComTime.Enabled = False
            frmGw3650.tmrShowComTime.Interval = (20000) '2014-11-26 08:42:52
            frmGw3650.tmrShowComTime.Enabled = True
        End If

        Return True
    End Function

#End Region

#End Region

End Module
