' Writes one channel's custom setting, chosen by a key string, into the in-memory flash image
' gbytMcuFlash. The new value comes from ChannelFetchDefOptSel, and the function stores it in the
' channel's record. Most keys read one flag byte, clear the field's bits with a mask, OR in the
' new value and write the byte back. A few keys hand the work to helper routines.
Imports BrataLio.modTranslate
Imports NationalInstruments.NI4882
Partial Module modChannel
#Region "通讯软件相关"
#Region "自定义区域"
    '跟频道相关的在一个方位内切换频道时的体现(通过修改频道內存来体现)
#Region "频道方位型的体现（通过修改频道內存）"
    ''' <summary>
    ''' 把频道信息的自定义参数保存到.DAT的内存中
    ''' </summary>
    Public Function ChannelDefParaToSaveDat(ByVal iRow As Integer, ByVal strPara As String) As Boolean
        ' Working copy for the read-modify-write, so that bits belonging to other fields in the
        ' same byte are kept.
        Dim ibyt As Byte '标识操作的字节数据
        Dim strOpt As String '当前的设置的选项内容
        Dim iAddrStart As Integer

        ' Each channel row is 32 bytes from this base, so row r's byte k is at r*32 + k + base.
        iAddrStart = giCHINFO_ADDR_START

        ' The option comes back as text ("0", "1", ...), and each case below converts it as
        ' needed.
        strOpt = ChannelFetchDefOptSel(strPara) '获取参数的内容
        Select Case strPara
            ' The CtdcsDec, CtdcsEnc, OffsetFre and ScrFre keys match a case but write nothing.
            Case "CtdcsDec"
            Case "CtdcsEnc"
            Case "RandomFre"
                ' For example, iRow = 2 reads byte 2*32+13 = 77 past the base.
                ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                ' &HFF - &H8 = &HF7 clears only bit 3, which is then set again when the option is
                ' "1".
                ibyt = ibyt And (&HFF - &H8)
                If strOpt = "1" Then
                    ibyt = ibyt Or &H8
                End If
                gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
            Case "DigCall"
                ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                ibyt = ibyt And (&HFF - &H4)
                If strOpt = "1" Then
                    ibyt = ibyt Or &H4
                End If
                gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
            Case "Power"
                ' Power uses bits 5–6 of byte 13 (mask &H9F). In this mode any option other than
                ' "0" sets only bit 5.
                If Not gbTxPowerHml Then
                    ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                    ibyt = ibyt And &H9F
                    If strOpt <> "0" Then
                        ibyt = ibyt Or &H20
                    End If
                    gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
                Else
                    ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                    ibyt = ibyt And &H9F
                    ' With gbTxPowerHml on, option 1 sets bit 6 (&H40), option 2 sets bit 5
                    ' (&H20), and 0 leaves both clear.
                    If strOpt = 1 Then
                        ibyt = ibyt Or &H40
                    ElseIf strOpt = 2 Then
                        ibyt = ibyt Or &H20
                    End If
                    gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
                End If
            Case "Wn"
                ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                ' Wn is bit 4 of byte 13.
                ibyt = ibyt And &HEF
                If strOpt = "1" Then
                    ibyt = ibyt Or &H10
                End If
                gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
            Case "Scan"
                ' Scan is bit 3 of byte 14. Any option other than "0" sets it.
                ibyt = gbytMcuFlash(iRow * 32 + 14 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &HF7
                Else
                    ibyt = ibyt Or &H8
                End If
                gbytMcuFlash(iRow * 32 + 14 + iAddrStart) = ibyt
            Case "Bcl"
                ibyt = gbytMcuFlash(iRow * 32 + 12 + iAddrStart)
                ibyt = ibyt And &HE7
                ' Bcl is bits 3–4 of byte 12. Option "2" becomes 2*8 = &H10, and values 0–3 fit
                ' the two-bit field.
                ibyt = ibyt Or CByte(strOpt * (2 ^ 3))
                gbytMcuFlash(iRow * 32 + 12 + iAddrStart) = ibyt
            Case "Vox"
                ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &H7F
                Else
                    ibyt = ibyt Or &H80
                End If
                gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
            Case "CtdcsCrack"
                If strOpt = "0" Then
                    ' Option "0" passes 1 to the helper, and every other option passes 2.
                    GetSetCtdcsCrackCfg(iRow, 1)
                Else
                    GetSetCtdcsCrackCfg(iRow, 2)
                End If

            Case "JmpPwd"
                ibyt = gbytMcuFlash(iRow * 32 + 14 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &HEF
                Else
                    ibyt = ibyt Or &H10
                End If
                gbytMcuFlash(iRow * 32 + 14 + iAddrStart) = ibyt
            Case "Scr"
                ibyt = gbytMcuFlash(iRow * 32 + 14 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &HFD
                Else
                    ibyt = ibyt Or &H2
                End If
                gbytMcuFlash(iRow * 32 + 14 + iAddrStart) = ibyt
            Case "Comp"
                ibyt = gbytMcuFlash(iRow * 32 + 14 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &HFB
                Else
                    ibyt = ibyt Or &H4
                End If
                gbytMcuFlash(iRow * 32 + 14 + iAddrStart) = ibyt
            Case "PttId"
                ibyt = gbytMcuFlash(iRow * 32 + 13 + iAddrStart)
                ' PttId takes the low two bits of byte 13, and the value is written unshifted.
                ibyt = ibyt And &HFC
                ibyt = ibyt Or (CByte(strOpt) * (2 ^ 0))
                gbytMcuFlash(iRow * 32 + 13 + iAddrStart) = ibyt
            Case "ScrGrp"
                ibyt = gbytMcuFlash(iRow * 32 + 15 + iAddrStart)
                ' ScrGrp takes the low three bits of byte 15.
                ibyt = ibyt And &HF8
                ibyt = ibyt Or (CByte(strOpt) * (2 ^ 0))
                gbytMcuFlash(iRow * 32 + 15 + iAddrStart) = ibyt

                ' Called after the group bits are stored, with an empty string and the row.
                ShowScrFreToSaveDat("", iRow)
            Case "OnlyRx"
                ' OnlyRx is bit 7 of byte 12.
                ibyt = gbytMcuFlash(iRow * 32 + 12 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &H7F
                Else
                    ibyt = ibyt Or &H80
                End If
                gbytMcuFlash(iRow * 32 + 12 + iAddrStart) = ibyt

            Case "OffsetFre"

            Case "Rev"
                ' Rev is bit 0 of byte 14.
                ibyt = gbytMcuFlash(iRow * 32 + 14 + iAddrStart)
                If strOpt = "0" Then
                    ibyt = ibyt And &HFE
                Else
                    ibyt = ibyt Or &H1
                End If
                gbytMcuFlash(iRow * 32 + 14 + iAddrStart) = ibyt


            Case "CtDegree"
                ' CtDegree is converted to an integer and written by a helper. Non-numeric text
                ' makes CInt throw.
                ShowCtDegreeToSaveDat(CInt(strOpt), iRow)
            Case "SpMute"
                ibyt = gbytMcuFlash(iRow * 32 + 12 + iAddrStart)
                ibyt = ibyt And &H9F
                ' SpMute is bits 5–6 of byte 12. Option "3" becomes 3*32 = &H60.
                ibyt = ibyt Or (CInt(strOpt) * (2 ^ 5))
                gbytMcuFlash(iRow * 32 + 12 + iAddrStart) = ibyt
            Case "SignalSel"
                ibyt = gbytMcuFlash(iRow * 32 + 12 + iAddrStart)
                ibyt = ibyt And &HF9
                ' SignalSel is bits 1–2 of byte 12, shifted by multiplying by 2.
                ibyt = ibyt Or (CInt(strOpt) * (2 ^ 1))
                gbytMcuFlash(iRow * 32 + 12 + iAddrStart) = ibyt

            Case "SignalDec"
                ' SignalDec and SignalEnc share byte 0 of a separate 16-byte-per-row table. Decode
                ' uses the low nibble.
                ibyt = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0)
                ibyt = ibyt And &HF0
                ibyt = ibyt Or (CInt(strOpt) * (2 ^ 0))
                gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0) = ibyt
            Case "SignalEnc"
                ibyt = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0)
                ibyt = ibyt And &HF
                ' Encode uses the high nibble. Option "3" gives 3*16 = &H30, and the decode nibble
                ' is kept.
                ibyt = ibyt Or (CInt(strOpt) * (2 ^ 4))
                gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * 16 + 0) = ibyt

            Case "ChName"
                ' The name is written at the row's CH_INFO_NAME_FIR offset, with the sizes 12 and
                ' 96 passed to the helper.
                ShowInfoToDat(strOpt, iRow * 32 + CH_INFO_NAME_FIR + iAddrStart, 12, 96)
            Case "ScrFre"

            Case "CtdcsCode"
                ' The CtdcsCode and SpeCode text is passed unchanged to helpers that take the row.
                ShowCtdcsCodeToSaveDat(strOpt, iRow)

            Case "SpeCode"

                ShowSpeCodeToSaveDat(strOpt, iRow)
        End Select
        ' The result is True for every key, including keys that match no case.
        Return True
    End Function
#End Region

#End Region

#End Region

End Module
