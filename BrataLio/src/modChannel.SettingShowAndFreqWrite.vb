' Converts channel settings between the in-memory flash image `gbytMcuFlash` and the channel grid
' on `frmChannel`. Each channel has a 32-byte record starting at `giCHINFO_ADDR_START + row * 32`.
' `ChannelDatToParaShow` decodes one setting, chosen by name, into a raw value string in
' `gstrChInfo` and a label in the grid. `ChannelChFreShowToDat` goes the other way for the
' receive, transmit and offset frequencies, parsing the text already held in `gstrChInfo`. Both
' methods report failures through `ShowErr` and then return False.
Option Strict Off
Option Explicit On

Partial Module modChannel

    '20160710

    '通道跟NV信号相关的常量;

    ' 通道信息名称第一个字节偏移量;

    '公司修改值的最尾在第256个,所以定个最大值.

    '通道信息地址计算起始值;

    '函数功能:通道数据转化到显示;
    '2016/07/01;1->40 1->40;
    '2016/07/10:1->42;
    Public Function ChannelDatToParaShow(ByVal iRow As Integer, _
                              ByVal iCol As Integer, _
                              ByVal strPara As String) As Boolean
        ' On any runtime error, such as an index outside the flash image or text table, control
        ' jumps to L51. There `ShowErr` reports the error and the function exits without reaching
        ' `Return True`, so the caller gets False.
        On Error GoTo L51

        Dim bytTmp As Byte
        Dim intTmp As Integer
        ' `by` is the start of channel 0's record. Row iRow's record begins at by + iRow * 32, and
        ' its bytes 12 to 15 hold packed flag bits.
        Dim by As Integer

        '20160705地址变动;

        by = giCHINFO_ADDR_START

        ' Each case reads its bits and stores the raw value as text in `gstrChInfo(iRow, iCol)`.
        ' It then writes a label into grid cell (column iCol, row iRow), mostly `mstrSoftFace(base
        ' + value)`; for example, a set Scr bit gives "1" and `mstrSoftFace(755)`. An unrecognised
        ' strPara changes nothing and still returns True.
        Select Case strPara
            Case "RandomFre"
                ' Byte 13 packs PttId in bits 0-1, DigCall in bit 2, RandomFre in bit 3, Wn in bit
                ' 4, Power in bits 5-6 and Vox in bit 7.
                bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                If (bytTmp And &H8) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
              mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            Case "DigCall"
                bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                If (bytTmp And &H4) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
              mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            ' Power is read in one of two modes. When `gbTxPowerHml` is False, only bit 5 is used,
            ' giving 0/1 and label base 748. Otherwise bits 6 and 5 give three states.
            Case "Power"
                '20160706
                If gbTxPowerHml = False Then    '只有高中低;
                    bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                    If (bytTmp And &H20) = &H0 Then
                        gstrChInfo(iRow, iCol) = "0"
                    Else
                        gstrChInfo(iRow, iCol) = "1"
                    End If
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                  mstrSoftFace(748 + CInt(gstrChInfo(iRow, iCol)))
                Else                            '有最高中低三个功率;

                    bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)

                    ' Bit 6 is tested before bit 5, so a byte with both set shows as "1" with
                    ' label 747. Neither bit set gives "0" with label 748.
                    If (bytTmp And &H40) = &H40 Then
                        gstrChInfo(iRow, iCol) = "1"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                        mstrSoftFace(747)
                    ElseIf (bytTmp And &H20) = &H20 Then
                        gstrChInfo(iRow, iCol) = "2"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                        mstrSoftFace(749)
                    Else
                        gstrChInfo(iRow, iCol) = "0"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                     mstrSoftFace(748)

                    End If
                End If

            Case "Wn"
                bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                If (bytTmp And &H10) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
             mstrSoftFace(750 + CInt(gstrChInfo(iRow, iCol)))
            Case "Scan"
                ' Byte 14 packs Rev in bit 0, Scr in bit 1, Comp in bit 2, Scan in bit 3 and
                ' JmpPwd in bit 4.
                bytTmp = gbytMcuFlash(iRow * 32 + 14 + by)
                If (bytTmp And &H8) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                mstrSoftFace(752 + CInt(gstrChInfo(iRow, iCol)))
            Case "Bcl"
                ' Byte 12 packs SignalSel in bits 1-2, Bcl in bits 3-4, SpMute in bits 5-6 and
                ' OnlyRx in bit 7. For Bcl, masking with &H18 and dividing by 8 gives 0 to 3; for
                ' example, &H10 gives 2.
                bytTmp = gbytMcuFlash(iRow * 32 + 12 + by)

                '20160814修改;
                gstrChInfo(iRow, iCol) = (bytTmp And &H18) / 8

                ''新面板:UV8E
                If ((gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or _
                       (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16) Or _
                       (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89)) Or _
                    ((gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And &H3F) = &H13)) Or _
                     (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = &H21)) Or _
                     (gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = &H12))) Then


                    ' For the listed model and radio-ID combinations, the same raw Bcl value takes
                    ' its label from base 758 instead of 714.
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                       mstrSoftFace(758 + CInt(gstrChInfo(iRow, iCol)))
                Else
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                     mstrSoftFace(714 + CInt(gstrChInfo(iRow, iCol)))
                End If


            Case "Vox"
                bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                If (bytTmp And &H80) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            Case "CtdcsCrack"
                ' This value comes from `GetSetCtdcsCrackCfg` with a second argument of 0, not
                ' from the record, and `gstrChInfo` is left untouched. A result of 2 is shown the
                ' same as 0.
                intTmp = GetSetCtdcsCrackCfg(iRow, 0)
                ''20160823
                If intTmp = 2 Then
                    intTmp = 0
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                    mstrSoftFace(754 + intTmp)

            Case "JmpPwd"
                bytTmp = gbytMcuFlash(iRow * 32 + 14 + by)
                If (bytTmp And &H10) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(2720 + CInt(gstrChInfo(iRow, iCol)))
            Case "Scr"
                bytTmp = gbytMcuFlash(iRow * 32 + 14 + by)
                If (bytTmp And &H2) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            Case "Comp"
                bytTmp = gbytMcuFlash(iRow * 32 + 14 + by)
                If (bytTmp And &H4) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))

            Case "PttId"
                bytTmp = gbytMcuFlash(iRow * 32 + 13 + by)
                ' The low two bits give 0 to 3, labelled from base 718.
                gstrChInfo(iRow, iCol) = bytTmp And 3
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(718 + CInt(gstrChInfo(iRow, iCol)))
            Case "ScrGrp"
                ' The low three bits of byte 15 cover all eight values, each with a fixed label of
                ' n+1, a hyphen, then 2700 + 100n. For example, 3 shows "4-3000".
                bytTmp = gbytMcuFlash(iRow * 32 + 15 + by)
                gstrChInfo(iRow, iCol) = bytTmp And 7
                If gstrChInfo(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "1-2700"
                End If
                If gstrChInfo(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "2-2800"
                End If
                If gstrChInfo(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "3-2900"
                End If
                If gstrChInfo(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "4-3000"
                End If
                If gstrChInfo(iRow, iCol) = "4" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "5-3100"
                End If
                If gstrChInfo(iRow, iCol) = "5" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "6-3200"
                End If
                If gstrChInfo(iRow, iCol) = "6" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "7-3300"
                End If
                If gstrChInfo(iRow, iCol) = "7" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = "8-3400"
                End If
            Case "OnlyRx"
                bytTmp = gbytMcuFlash(iRow * 32 + 12 + by)
                If (bytTmp And &H80) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
               mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            Case "Rev"
                bytTmp = gbytMcuFlash(iRow * 32 + 14 + by)
                If (bytTmp And &H1) = &H0 Then
                    gstrChInfo(iRow, iCol) = "0"
                Else
                    gstrChInfo(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(754 + CInt(gstrChInfo(iRow, iCol)))
            Case "CtDegree"
                ' Only results 0 to 3 map to labels 1101 to 1104. Any other result updates
                ' `gstrChInfo` but leaves the grid cell as it was.
                gstrChInfo(iRow, iCol) = CStr(SaveDatToShowCtDegree(iRow))
                If gstrChInfo(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = mstrSoftFace(1101)
                End If
                If gstrChInfo(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = mstrSoftFace(1102)
                End If
                If gstrChInfo(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = mstrSoftFace(1103)
                End If
                If gstrChInfo(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = mstrSoftFace(1104)
                End If

            Case "SpMute"
                bytTmp = gbytMcuFlash(iRow * 32 + 12 + by)
                ' Bits 5-6 give 0 to 3, and 3 is folded to 0. For example, &H60 gives 3, then 0,
                ' then `mstrSoftFace(693)`.
                bytTmp = (bytTmp And &H60) >> 5
                If bytTmp > 2 Then
                    bytTmp = 0
                End If
                gstrChInfo(iRow, iCol) = bytTmp
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(693 + CInt(gstrChInfo(iRow, iCol)))
            Case "SignalSel"
                bytTmp = gbytMcuFlash(iRow * 32 + 12 + by)
                ' Bits 1-2 are folded the same way, with 3 becoming 0, and labelled from base
                ' 1849.
                bytTmp = (bytTmp And &H6) >> 1

                If bytTmp > 2 Then
                    bytTmp = 0
                End If
                gstrChInfo(iRow, iCol) = bytTmp
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                 mstrSoftFace(1849 + CInt(gstrChInfo(iRow, iCol)))
            Case "SignalDec"
                ' These two settings live in a separate table at `giADDR_FIR_SCR_CTDCS_SPE` with
                ' 16 bytes per channel. Byte 0 holds the decode value in its low nibble and the
                ' encode value in its high nibble. The grid shows them one-based, so a nibble of 0
                ' displays "1" and 15 displays "16".
                bytTmp = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0)
                bytTmp = (bytTmp And &HF) >> 0
                If bytTmp > 15 Then
                    bytTmp = 0
                End If
                gstrChInfo(iRow, iCol) = bytTmp
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                CStr(CInt(gstrChInfo(iRow, iCol)) + 1)
            Case "SignalEnc"
                bytTmp = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0)
                ' The high nibble is shifted down; for example, &H5A gives 5, displayed as "6".
                bytTmp = (bytTmp And &HF0) >> 4
                If bytTmp > 15 Then
                    bytTmp = 0
                End If
                gstrChInfo(iRow, iCol) = bytTmp
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = _
                CStr(CInt(gstrChInfo(iRow, iCol)) + 1)
            Case "ChName"
                ' The name is 12 bytes starting at `CH_INFO_NAME_FIR` within the record, converted
                ' by `DatToShowInfo`. The grid shows exactly the stored text.
                gstrChInfo(iRow, iCol) = DatToShowInfo(iRow * 32 + CH_INFO_NAME_FIR + by, 12)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            Case "ScrFre"
                ' These three cases pass only the row to their `SaveDatToShow*` helpers. Each
                ' returned text is both stored and shown unchanged.
                gstrChInfo(iRow, iCol) = SaveDatToShowScrFre(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            Case "CtdcsCode"
                gstrChInfo(iRow, iCol) = SaveDatToShowCtdcsCode(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            Case "SpeCode"
                gstrChInfo(iRow, iCol) = SaveDatToShowSpeCode(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = gstrChInfo(iRow, iCol)
        End Select


        ' The explicit Return keeps the normal path from falling into the error handler below.
        Return True
L51:
        ShowErr("modChannel->ChannelDatToParaShow")
        Exit Function
    End Function

    ''' <summary>
    ''' Parses the frequency text already in `gstrChInfo(iRow, iCol)` with `ChannelFreCharToDat` and
    ''' writes it into the record. RxFreq goes to bytes 0-3, TxFreq to bytes 4-7 and OffsetFre to
    ''' bytes 16-19. A parse result of 0 is treated as empty and fills the field with &amp;HFF. Any
    ''' other strRxtxOffset value changes nothing and returns True.
    ''' </summary>
    Public Function ChannelChFreShowToDat(ByVal iRow As Integer, _
                              ByVal iCol As Integer, _
                              ByVal strRxtxOffset As String) As Boolean
        On Error GoTo L0

        Dim lngTmp As Long
        Dim by As Integer

        '20160705地址变动;

        by = giCHINFO_ADDR_START
        If strRxtxOffset = "RxFreq" Then
            lngTmp = ChannelFreCharToDat(gstrChInfo(iRow, iCol), "RxFre")
            If lngTmp <> 0 Then
                ' `DepartFreDat` fills `gbytLngToByte`. Element 3 goes to the first record byte
                ' and element 0 to the last, the same order used for all three fields. After a
                ' non-empty write, `ChannelModifyChFreSynSftFre(iRow)` runs for that row.
                DepartFreDat(lngTmp)
                gbytMcuFlash(by + iRow * 32 + 0) = gbytLngToByte(3)
                gbytMcuFlash(by + iRow * 32 + 1) = gbytLngToByte(2)
                gbytMcuFlash(by + iRow * 32 + 2) = gbytLngToByte(1)
                gbytMcuFlash(by + iRow * 32 + 3) = gbytLngToByte(0)
                '08-31
                ChannelModifyChFreSynSftFre(iRow)
            Else
                ' Clearing the receive frequency also clears offset bytes 16-19, so the offset is
                ' blanked whenever either frequency is emptied.
                gbytMcuFlash(by + iRow * 32 + 0) = &HFF
                gbytMcuFlash(by + iRow * 32 + 1) = &HFF
                gbytMcuFlash(by + iRow * 32 + 2) = &HFF
                gbytMcuFlash(by + iRow * 32 + 3) = &HFF

                gbytMcuFlash(by + iRow * 32 + 16 + 0) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 1) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 2) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 3) = &HFF

            End If

        ElseIf strRxtxOffset = "TxFreq" Then
            ' The transmit frequency follows the receive path, using bytes 4-7.
            lngTmp = ChannelFreCharToDat(gstrChInfo(iRow, iCol), "TxFre")
            If lngTmp <> 0 Then
                DepartFreDat(lngTmp)
                gbytMcuFlash(by + iRow * 32 + 4) = gbytLngToByte(3)
                gbytMcuFlash(by + iRow * 32 + 5) = gbytLngToByte(2)
                gbytMcuFlash(by + iRow * 32 + 6) = gbytLngToByte(1)
                gbytMcuFlash(by + iRow * 32 + 7) = gbytLngToByte(0)
                '08-31
                ChannelModifyChFreSynSftFre(iRow)

            Else
                ' As with the receive path, emptying the transmit frequency also blanks the offset
                ' field.
                gbytMcuFlash(by + iRow * 32 + 4) = &HFF
                gbytMcuFlash(by + iRow * 32 + 5) = &HFF
                gbytMcuFlash(by + iRow * 32 + 6) = &HFF
                gbytMcuFlash(by + iRow * 32 + 7) = &HFF

                gbytMcuFlash(by + iRow * 32 + 16 + 0) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 1) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 2) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 3) = &HFF

            End If

        ElseIf strRxtxOffset = "OffsetFre" Then
            lngTmp = ChannelFreCharToDat(gstrChInfo(iRow, iCol), "OffsetFre")
            If lngTmp <> 0 Then
                ' The offset is split after adding 10000000, and &H10 is then subtracted from
                ' element 0 before it is stored in the last byte. `ChannelModifyChFreSynSftFre` is
                ' not called for offset edits.
                DepartFreDat(lngTmp + 10000000)
                gbytMcuFlash(by + iRow * 32 + 16 + 0) = gbytLngToByte(3)
                gbytMcuFlash(by + iRow * 32 + 16 + 1) = gbytLngToByte(2)
                gbytMcuFlash(by + iRow * 32 + 16 + 2) = gbytLngToByte(1)
                gbytMcuFlash(by + iRow * 32 + 16 + 3) = gbytLngToByte(0) - &H10
            Else
                gbytMcuFlash(by + iRow * 32 + 16 + 0) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 1) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 2) = &HFF
                gbytMcuFlash(by + iRow * 32 + 16 + 3) = &HFF
            End If

        End If

        Return True
L0:
        ' As in the read method, the handler reports through `ShowErr` and the function returns
        ' False.
        ShowErr("modChannel->ChannelChFreShowToDat")
        Exit Function
    End Function
End Module
