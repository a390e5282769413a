' Loads the settings in the shared gbytMcuFlash byte image into frmSmConfig's controls, reading
' fixed offsets from giSETMOMDE_ADDR_START and giADDR_FIR_RENT_TIME. Most list fields follow one
' rule: a byte below the combo's item count becomes its SelectedIndex, and anything else is
' replaced by a fallback that is written back into gbytMcuFlash first, so the buffer and the form
' agree afterwards. Some fields change meaning with gi_RADIO_MODEL, gbytRadioIdLow_Cfg or
' gstrMcuSort, some are packed multi-byte or bit-flag values, and one flag also recolors
' frmChannel's grid headers. All updates run between ProgramOptMask_Inc and ProgramOptMask_Dec.
Partial Module modSmConfig

    ''' <summary>
    ''' Reads gbytMcuFlash and the item lists of frmSmConfig, repairs out-of-range bytes in
    ''' gbytMcuFlash, and sets control state. The combo lists must already be filled, because every
    ''' range check compares against Items.Count and the fallbacks are used as list positions. Every
    ''' path ends in Return True, so the result carries no success information.
    ''' </summary>
    Public Function SmConfigFetchConfig() As Boolean

        ' Scratch value reused, first for the sampling-mode index and later for the three-digit
        ' cboSmConfig_59 index.
        Dim iTmp As Integer

        ' Scratch value reused, first for the relay time and then for the remote divider; each is
        ' built from two stored bytes.
        Dim iTempData As Integer

        '屏蔽参数
        ProgramOptMask_Inc()
        ''''''''''''''''''''''''''''''''''''''''''
        '行距
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 23) < frmSmConfig.cboSmConfig_0.Items.Count Then
            ' Stored bytes are unsigned, so only the upper bound needs checking: any value from 0
            ' to Items.Count-1 maps straight to a list position. Most combo fields below repeat
            ' this check-then-select shape.
            frmSmConfig.cboSmConfig_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 23)
        Else
            ' An out-of-range value is replaced by 4 in the buffer itself before display, so
            ' gbytMcuFlash and the combo agree. This fallback needs the list to hold at least five
            ' entries.
            gbytMcuFlash(giSETMOMDE_ADDR_START + 23) = 4
            frmSmConfig.cboSmConfig_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 23)
        End If
        ''''''''''''''''''''''''''''''''''''''''''
        '旋转角度
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 26) < frmSmConfig.cboSmConfig_2.Items.Count Then
            frmSmConfig.cboSmConfig_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 26)
        Else
            ' Fallback 15 is used as a list position, so cboSmConfig_2 must hold at least sixteen
            ' entries.
            gbytMcuFlash(giSETMOMDE_ADDR_START + 26) = 15
            frmSmConfig.cboSmConfig_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 26)
        End If
        ''''''''''''''''''''''''''''''''''''''''''
        '波形种类   0--正弦波，1--鸣笛，2--变音，3--警笛，4--保留
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 8) < frmSmConfig.cboSmConfig_11.Items.Count Then
            frmSmConfig.cboSmConfig_11.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 8)
        Else
            ' The fallback depends on the list size: index 4 when five or more entries exist,
            ' otherwise 0. The chosen index therefore exists as long as the list is not empty.
            If frmSmConfig.cboSmConfig_11.Items.Count > 4 Then
                gbytMcuFlash(giSETMOMDE_ADDR_START + 8) = 4
            Else
                gbytMcuFlash(giSETMOMDE_ADDR_START + 8) = 0
            End If

            frmSmConfig.cboSmConfig_11.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 8)
        End If
        ''''''''''''''''''''''''''''''''''''''''''
        '警笛强度
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 25) < frmSmConfig.cboSmConfig_12.Items.Count Then
            frmSmConfig.cboSmConfig_12.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 25)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 25) = 4
            frmSmConfig.cboSmConfig_12.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 25)
        End If
        ''''''''''''''''''''''''''''''''''''''''''
        '监听上限音量
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 34) < frmSmConfig.cboSmConfig_13.Items.Count Then
            frmSmConfig.cboSmConfig_13.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 34)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 34) = 9
            frmSmConfig.cboSmConfig_13.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 34)
        End If
        ''''''''''''''''''''''''''''''''''''''''''
        '音频带宽
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 3) < frmSmConfig.cboSmConfig_4.Items.Count Then
            frmSmConfig.cboSmConfig_4.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 3)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 3) = 5
            frmSmConfig.cboSmConfig_4.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 3)
        End If

        ''''''''''''''''''''''''''''''''''''''''''
        '继电器时间
        iTempData = gbytMcuFlash(giSETMOMDE_ADDR_START + 19)

        ' Bytes 19 and 20 form a 16-bit value with byte 19 as the high byte. For example, 0x2E and
        ' 0xE0 give 46*256+224 = 12000.
        iTempData *= 256
        iTempData += gbytMcuFlash(giSETMOMDE_ADDR_START + 20)
        ' The largest 16-bit value times 18466 is 1,210,169,310, which still fits in an Integer,
        ' so this product cannot overflow.
        iTempData *= 18466
        ' The / operator yields a Double, and assigning it back to the Integer rounds to the
        ' nearest value. Tracing the example, 12000*18466 = 221,592,000, and dividing by 65536
        ' gives 3381.2, which is stored as 3381.
        iTempData /= 65536

        ' Results below 300 or above 4000 are shown as 3400. Unlike the list fields, the stored
        ' bytes 19 and 20 are left unchanged here.
        If iTempData < 300 Or iTempData > 4000 Then
            iTempData = 3400
        End If
        ' The value goes to Text rather than SelectedIndex, so it does not have to match an entry
        ' of cboSmConfig_5.
        frmSmConfig.cboSmConfig_5.Text = CStr(iTempData)

        ''''''''''''''''''''''''''''''''''''''''''
        '数据帧类型
        '0--红外功放，编码器-解码器使用5951
        '1--点频方式卡侬表 + 功放 使用5951
        '2--ByBPT设置
        '3--编码器接收空中环呼号立即转发数据，功放使用0080
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 35) < frmSmConfig.cboSmConfig_14.Items.Count Then
            ' Offset 35 is read again further down for cboSmConfig_54, so both combos draw on this
            ' one byte.
            frmSmConfig.cboSmConfig_14.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 35)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 35) = 0
            frmSmConfig.cboSmConfig_14.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 35)
        End If


        '邻道影响
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 24) < frmSmConfig.cboSmConfig_15.Items.Count Then
            frmSmConfig.cboSmConfig_15.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 24)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 24) = 1
            frmSmConfig.cboSmConfig_15.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 24)
        End If

        '电台类型
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 6) < frmSmConfig.cboSmConfig_16.Items.Count Then
            frmSmConfig.cboSmConfig_16.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 6)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 6) = 5
            frmSmConfig.cboSmConfig_16.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 6)
        End If

        ''''''''''''''''''''''''''''
        ''低温中高温
        ''''''''''''''''''''''''''''
        If (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 19) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 28) Or _
            (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 23) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 19) Then

            ' For the listed model and ID pairs, this byte is stored 1-based and only 1 or 2 are
            ' accepted; any other value, including 0, becomes 2. "And 63" keeps the low six bits
            ' of gbytRadioIdLow_Cfg, so an ID byte of 0x53 (83) matches 19.
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 9) <> 1) And (gbytMcuFlash(giSETMOMDE_ADDR_START + 9) <> 2) Then '低温
                gbytMcuFlash(giSETMOMDE_ADDR_START + 9) = 2
            End If
            ' Subtracting 1 turns the stored 1 or 2 into list index 0 or 1, so cboSmConfig_17
            ' needs at least two entries on this path.
            frmSmConfig.cboSmConfig_17.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 9) - 1

        Else
            ''''''''''''''''''''''''''''
            '中频
            ''''''''''''''''''''''''''''

            If gbytMcuFlash(giSETMOMDE_ADDR_START + 9) < frmSmConfig.cboSmConfig_17.Items.Count Then
                ' Other models store the same byte 0-based. A stored 1 therefore selects the first
                ' item in the branch above but the second item here.
                frmSmConfig.cboSmConfig_17.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 9)
            Else
                gbytMcuFlash(giSETMOMDE_ADDR_START + 9) = 1
                frmSmConfig.cboSmConfig_17.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 9)
            End If

        End If

        ''''''''''''''''''''''''''''
        ''中高温
        ''''''''''''''''''''''''''''

        If (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 19) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 28) Or _
            (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 23) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 19) Then

            ' Same 1-based rule as offset 9, applied to offset 10 and cboSmConfig_18 under the
            ' identical model test.
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 10) <> 1) And (gbytMcuFlash(giSETMOMDE_ADDR_START + 10) <> 2) Then '低温
                gbytMcuFlash(giSETMOMDE_ADDR_START + 10) = 2
            End If
            frmSmConfig.cboSmConfig_18.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 10) - 1

        Else
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 10) < frmSmConfig.cboSmConfig_18.Items.Count Then
                frmSmConfig.cboSmConfig_18.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 10)
            Else
                gbytMcuFlash(giSETMOMDE_ADDR_START + 10) = 1
                frmSmConfig.cboSmConfig_18.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 10)
            End If
        End If

        ''''''''''''''''''''''''''
        '中文编码对讲组硬件版本
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 31) < frmSmConfig.cboSmConfig_19.Items.Count Then
            frmSmConfig.cboSmConfig_19.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 31)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 31) = 0
            frmSmConfig.cboSmConfig_19.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 31)

        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '硬件模式选择
        If gstrMcuSort = "LYCG003" Then
            ' For the LYCG003 MCU the hardware mode is not an index. Bytes 169 and 170 are passed
            ' through HexFormat and appended to "AF" to build a key, which is matched against the
            ' tails of cboSmConfig_53's entries.
            Dim strAfModel As String = "AF"
            strAfModel &= HexFormat(gbytMcuFlash(giSETMOMDE_ADDR_START + 169))
            strAfModel &= HexFormat(gbytMcuFlash(giSETMOMDE_ADDR_START + 170))
            Dim j As Integer = 0
            Dim bFound As Boolean = False
            ' j is advanced for every item, including skipped short ones, so it equals the
            ' matching item's list position.
            For Each Item In frmSmConfig.cboSmConfig_53.Items
                ' Entries of six characters or fewer are skipped. A match needs the key to equal
                ' the last six characters of a longer entry, so a key of any other length never
                ' matches.
                If Len(Item.ToString) > 6 Then
                    If Mid(Item.ToString, Len(Item.ToString) + 1 - 6, 6) = strAfModel Then
                        frmSmConfig.cboSmConfig_53.SelectedIndex = j
                        bFound = True
                        Exit For
                    End If
                End If
                j += 1
            Next
            ' With no match, both combos fall back to their first entry; bytes 169 and 170 in
            ' gbytMcuFlash are not rewritten.
            If bFound = False Then
                frmSmConfig.cboSmConfig_3.SelectedIndex = 0
                frmSmConfig.cboSmConfig_53.SelectedIndex = 0
            Else
                ' On a match, cboSmConfig_3 takes the index that HbmAfModel_Get_AnLang returns for
                ' the same key.
                frmSmConfig.cboSmConfig_3.SelectedIndex = HbmAfModel_Get_AnLang(strAfModel)
            End If
        Else
            'AF硬件模式   BIT0~BIT1--保留BIT2~BIT4--保留
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 4) < frmSmConfig.cboSmConfig_3.Items.Count Then
                ' Other MCUs read the hardware mode directly as an index from offset 4, and
                ' cboSmConfig_53 is left as it was.
                frmSmConfig.cboSmConfig_3.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 4)
            Else
                gbytMcuFlash(giSETMOMDE_ADDR_START + 4) = 1
                frmSmConfig.cboSmConfig_3.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 4)
            End If
        End If
        'AN
        giAnChNameOp_AnChipSel = frmSmConfig.cboSmConfig_53.SelectedIndex
        ' This global and the index on the line above capture cboSmConfig_53's selection only
        ' after the branch above may have changed it. Moving them earlier would store the chip
        ' choice from before this call.
        gstrAnChNameOp_AnChipTxt = frmSmConfig.cboSmConfig_53.Text

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '音频DSP      BIT0-不使用DPS中心陷波   BIT1-去加重
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 29) < frmSmConfig.cboSmConfig_6.Items.Count Then
            frmSmConfig.cboSmConfig_6.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 29)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 29) = 1
            frmSmConfig.cboSmConfig_6.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 29)
        End If


        '连续长按键选择
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 27) < frmSmConfig.cboSmConfig_9.Items.Count Then
            frmSmConfig.cboSmConfig_9.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 27)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 27) = 1
            frmSmConfig.cboSmConfig_9.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 27)
        End If

        'FM广播接收方式
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 50) < frmSmConfig.cboSmConfig_20.Items.Count Then
            frmSmConfig.cboSmConfig_20.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 50)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 50) = 0
            frmSmConfig.cboSmConfig_20.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 50)
        End If

        'A2500摩托罗拉MDC1200协议数据帧尾标志码选择

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 16) < frmSmConfig.cboSmConfig_21.Items.Count Then
            frmSmConfig.cboSmConfig_21.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 16)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 16) = 0
            frmSmConfig.cboSmConfig_21.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 16)
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 106) < frmSmConfig.cboSmConfig_31.Items.Count Then
            frmSmConfig.cboSmConfig_31.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 106)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 106) = 0
            frmSmConfig.cboSmConfig_31.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 106)
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 18) < frmSmConfig.cboSmConfig_32.Items.Count Then
            frmSmConfig.cboSmConfig_32.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 18)
        Else
            ' This field and several below fall back to the last list entry instead of a fixed
            ' number, so the fallback follows the list size. The list must hold at least one
            ' entry.
            gbytMcuFlash(giSETMOMDE_ADDR_START + 18) = frmSmConfig.cboSmConfig_32.Items.Count - 1

            frmSmConfig.cboSmConfig_32.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 18)
        End If

        '采样方式设置
        If (gi_RADIO_MODEL = &H66) And ((gbytRadioIdLow_Cfg And &HF0) = &H10) Then
            ' For model &H66 with the upper four bits of gbytRadioIdLow_Cfg equal to 1 (for
            ' example 0x13), raw codes at offset 57 are mapped to list positions through this
            ' table. Raw 8 gives index 3, and raw 12 gives 9.
            iTmp = 0
            ' Every test runs regardless of the earlier ones, but the codes are distinct, so at
            ' most one assignment applies. Unlisted codes keep the default 0, and the stored byte
            ' is not rewritten.
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 0) Then iTmp = 0
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 3) Then iTmp = 1
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 7) Then iTmp = 2
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 8) Then iTmp = 3
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 9) Then iTmp = 4
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 4) Then iTmp = 5
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 15) Then iTmp = 6
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 27) Then iTmp = 7
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 28) Then iTmp = 8
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 12) Then iTmp = 9

            frmSmConfig.cboSmConfig_33.SelectedIndex = iTmp
        ElseIf (gi_RADIO_MODEL = &H6C) And ((gbytRadioIdLow_Cfg And &HF0) = &H10) Then
            ' Model &H6C uses a shorter table over the same byte. Raw 15 gives 4 here but 6 above,
            ' and raw 9 is not listed, so it shows index 0. For all other models cboSmConfig_33 is
            ' not touched.
            iTmp = 0
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 0) Then iTmp = 0
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 3) Then iTmp = 1
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 7) Then iTmp = 2
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 8) Then iTmp = 3
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 15) Then iTmp = 4
            If (gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = 12) Then iTmp = 5

            frmSmConfig.cboSmConfig_33.SelectedIndex = iTmp
        End If

        'A2500摩托罗拉MDC1200协议数据帧尾标志码选择
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 149) < frmSmConfig.cboSmConfig_34.Items.Count) Then
            frmSmConfig.cboSmConfig_34.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 149)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 149) = frmSmConfig.cboSmConfig_34.Items.Count - 1
            frmSmConfig.cboSmConfig_34.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 149)
        End If
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 150) < frmSmConfig.cboSmConfig_35.Items.Count) Then
            frmSmConfig.cboSmConfig_35.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 150)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 150) = frmSmConfig.cboSmConfig_35.Items.Count - 1
            frmSmConfig.cboSmConfig_35.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 150)
        End If
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 151) < frmSmConfig.cboSmConfig_36.Items.Count) Then
            frmSmConfig.cboSmConfig_36.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 151)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 151) = frmSmConfig.cboSmConfig_36.Items.Count - 1
            frmSmConfig.cboSmConfig_36.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 151)
        End If
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 152) < frmSmConfig.cboSmConfig_37.Items.Count) Then
            frmSmConfig.cboSmConfig_37.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 152)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 152) = frmSmConfig.cboSmConfig_37.Items.Count - 1
            frmSmConfig.cboSmConfig_37.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 152)
        End If
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 160) < frmSmConfig.cboSmConfig_38.Items.Count) Then
            frmSmConfig.cboSmConfig_38.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 160)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 160) = frmSmConfig.cboSmConfig_38.Items.Count - 1
            frmSmConfig.cboSmConfig_38.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 160)
        End If


        '译码器型号选择
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 7)) < frmSmConfig.cboSmConfig_39.Items.Count Then
            frmSmConfig.cboSmConfig_39.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 7)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 7) = frmSmConfig.cboSmConfig_39.Items.Count - 1
            frmSmConfig.cboSmConfig_39.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 7)
        End If

        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 164) < frmSmConfig.cboSmConfig_40.Items.Count) Then
            frmSmConfig.cboSmConfig_40.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 164)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 164) = frmSmConfig.cboSmConfig_40.Items.Count - 1
            frmSmConfig.cboSmConfig_40.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 164)
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'if 模式
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 219) < frmSmConfig.cboSmConfig_51.Items.Count Then
            frmSmConfig.cboSmConfig_51.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 219)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 219) = 0
            frmSmConfig.cboSmConfig_51.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 219)

        End If

        '功放时段切换
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 232) < frmSmConfig.cboSmConfig_57.Items.Count Then
            frmSmConfig.cboSmConfig_57.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 232)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 232) = 0
            frmSmConfig.cboSmConfig_57.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 232)
        End If

        '发光LOGO效果
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 231) < frmSmConfig.cboSmConfig_58.Items.Count Then
            frmSmConfig.cboSmConfig_58.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 231)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 231) = 3
            frmSmConfig.cboSmConfig_58.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 231)
        End If

        ' Bytes 96, 97 and 98 are combined as hundreds, tens and units, so 1, 2 and 5 give 125.
        ' The digits are not range-checked, so 0, 1 and 12 give 22.
        iTmp = gbytMcuFlash(giSETMOMDE_ADDR_START + 96) * 100 + gbytMcuFlash(giSETMOMDE_ADDR_START + 97) * 10 + gbytMcuFlash(giSETMOMDE_ADDR_START + 98)
        ' An index past the end of the list shows the first entry, and here the three bytes are
        ' left unchanged in gbytMcuFlash.
        If iTmp >= frmSmConfig.cboSmConfig_59.Items.Count Then
            iTmp = 0
        End If
        frmSmConfig.cboSmConfig_59.SelectedIndex = iTmp


        '译码器型号选择
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 165)) < frmSmConfig.cboSmConfig_41.Items.Count Then
            frmSmConfig.cboSmConfig_41.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 165)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 165) = frmSmConfig.cboSmConfig_41.Items.Count - 1
            frmSmConfig.cboSmConfig_41.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 165)
        End If
        '选择扩展语言库1
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 190)) < frmSmConfig.cboSmConfig_42.Items.Count Then
            frmSmConfig.cboSmConfig_42.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 190)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 190) = frmSmConfig.cboSmConfig_42.Items.Count - 1
            frmSmConfig.cboSmConfig_42.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 190)
        End If

        '数据帧类型
        '0--红外功放，编码器-解码器使用5951
        '1--点频方式卡侬表 + 功放 使用5951
        '2--ByBPT设置
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 183) < frmSmConfig.cboSmConfig_43.Items.Count Then
            frmSmConfig.cboSmConfig_43.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 183)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 183) = frmSmConfig.cboSmConfig_43.Items.Count - 1
            frmSmConfig.cboSmConfig_43.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 183)
        End If

        '增加LYCG004-LYCG006
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 185) < frmSmConfig.cboSmConfig_44.Items.Count Then
            frmSmConfig.cboSmConfig_44.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 185)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 185) = frmSmConfig.cboSmConfig_44.Items.Count - 1
            frmSmConfig.cboSmConfig_44.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 185)
        End If
        'AF硬件模式   BIT0~BIT1--保留BIT2~BIT4--保留
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 186) < frmSmConfig.cboSmConfig_45.Items.Count Then
            frmSmConfig.cboSmConfig_45.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 186)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 186) = frmSmConfig.cboSmConfig_45.Items.Count - 1

            frmSmConfig.cboSmConfig_45.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 186)
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 187) < frmSmConfig.cboSmConfig_46.Items.Count Then
            frmSmConfig.cboSmConfig_46.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 187)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 187) = frmSmConfig.cboSmConfig_46.Items.Count - 1

            frmSmConfig.cboSmConfig_46.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 187)
        End If
        'EPORM ADDR=175
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 175)) < frmSmConfig.cboSmConfig_47.Items.Count Then
            frmSmConfig.cboSmConfig_47.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 175)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 175) = 0
            frmSmConfig.cboSmConfig_47.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 175)
        End If
        '数据帧类型
        '0--红外功放，编码器-解码器使用5951
        '1--点频方式卡侬表 + 功放 使用5951
        '2--ByBPT设置
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 191) < frmSmConfig.cboSmConfig_48.Items.Count Then
            frmSmConfig.cboSmConfig_48.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 191)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 191) = 6
            frmSmConfig.cboSmConfig_48.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 191)
        End If

        ' The byte at offset 35 was already checked against cboSmConfig_14; this check uses
        ' cboSmConfig_54's own count. A value valid there but not here is reset to 0 in the buffer
        ' after cboSmConfig_14 has already shown it.
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 35) < frmSmConfig.cboSmConfig_54.Items.Count) Then
            frmSmConfig.cboSmConfig_54.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 35)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 35) = 0
            frmSmConfig.cboSmConfig_54.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 35)
        End If
        '卡依表
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 225) < frmSmConfig.cboSmConfig_55.Items.Count) Then
            frmSmConfig.cboSmConfig_55.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 225)
        Else
            ' Fallback 53 is a list position, so cboSmConfig_55 must hold at least 54 entries.
            gbytMcuFlash(giSETMOMDE_ADDR_START + 225) = 53
            frmSmConfig.cboSmConfig_55.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 225)
        End If
        'EPORM ADDR=226
        If (gbytMcuFlash(giSETMOMDE_ADDR_START + 226) < frmSmConfig.cboSmConfig_56.Items.Count) Then
            frmSmConfig.cboSmConfig_56.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 226)
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 226) = 12
            frmSmConfig.cboSmConfig_56.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 226)
        End If

        '首发时间
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 4) = 0
        ' Byte 4 of the time record is cleared on every call before this test. The time is reset
        ' when byte 2 exceeds 120, byte 3 is nonzero, or bytes 1 and 2 are both 0; bytes 0 to 3
        ' are then zeroed and both combos show their first entry.
        If (gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) > (120)) Or (gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) > (0)) Or ((gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0) And (gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0)) Then
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
            frmSmConfig.cboSmConfig_52.SelectedIndex = 0
            frmSmConfig.cboSmConfig_Rent_0.SelectedIndex = 0

        Else
            ' Byte 3 is always 0 on this path, so the value is byte 1 plus byte 2 times 256, at
            ' most 120*256+255 = 30975.
            Dim iFirTime As Integer = gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) + gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) * 256 + gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) * 65536
            ' The value is split into a quotient by 72 and the remainder divided by 3. With byte 1
            ' = 100 and byte 2 = 1 the value is 356, giving i0 = 4 and remainder 68, so i1 = 22.
            ' The remainder runs from 0 to 71, so i1 runs from 0 to 23.
            Dim i0 As Integer = iFirTime \ (72)
            Dim i1 As Integer = (iFirTime - i0 * 72) \ 3

            ' A quotient past the end of cboSmConfig_52 is handled like an invalid time and clears
            ' the stored bytes.
            If (i0 >= frmSmConfig.cboSmConfig_52.Items.Count) Then
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
                frmSmConfig.cboSmConfig_52.SelectedIndex = 0
                frmSmConfig.cboSmConfig_Rent_0.SelectedIndex = 0
            Else
                ' Byte 0 becomes 90 only on this valid path and 0 on both reset paths, so it tells
                ' the two outcomes apart in the buffer.
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 90
                frmSmConfig.cboSmConfig_52.SelectedIndex = i0
                ' cboSmConfig_Rent_0 needs 24 entries so that every possible remainder can be
                ' selected.
                frmSmConfig.cboSmConfig_Rent_0.SelectedIndex = i1
            End If
        End If

        '遥控器分频          用户设置遥控器分频
        iTempData = gbytMcuFlash(giSETMOMDE_ADDR_START + 199) * 256 + gbytMcuFlash(giSETMOMDE_ADDR_START + 200)
        ' Bytes 199 and 200 form a 16-bit value with byte 199 as the high byte. Zero, or anything
        ' above 49999, is replaced.
        If iTempData = 0 Or iTempData > 49999 Then
            ' The default is &H55*&H100 + &H80 = 21888. It is written back as the high byte &H55
            ' at offset 199 and the low byte &H80 at offset 200.
            iTempData = &H80
            iTempData += &H55 * &H100
            gbytMcuFlash(giSETMOMDE_ADDR_START + 199) = (iTempData \ 256) And &HFF
            gbytMcuFlash(giSETMOMDE_ADDR_START + 200) = (iTempData Mod 256) And &HFF
        End If
        ' The Integer is converted to text for display, so it does not have to match a list entry.
        frmSmConfig.cboSmConfig_49.Text = iTempData

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '因为下面的复选框特殊，所以不用下面的函数来处理
        '广播
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 21) <> 0 Then
            ' These check boxes treat any nonzero byte as checked. The stored byte is not
            ' normalized to 0 or 1, except at offset 201 below.
            frmSmConfig.chkSmConfig_20.Checked = True
        Else
            frmSmConfig.chkSmConfig_20.Checked = False
        End If
        '语音对讲
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 14) <> 0 Then
            frmSmConfig.chkSmConfig_21.Checked = True
        Else
            frmSmConfig.chkSmConfig_21.Checked = False
        End If
        '低功耗
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 13) <> 0 Then
            frmSmConfig.chkSmConfig_22.Checked = True
        Else
            frmSmConfig.chkSmConfig_22.Checked = False
        End If
        '锁频
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 1) <> 0 Then
            frmSmConfig.chkSmConfig_23.Checked = True
        Else
            frmSmConfig.chkSmConfig_23.Checked = False
        End If
        '带CTC数控码播码器
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 30) <> 0 Then
            frmSmConfig.chkSmConfig_18.Checked = True
        Else
            frmSmConfig.chkSmConfig_18.Checked = False
        End If
        '不带CTC数码播放器
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 15) <> 0 Then
            frmSmConfig.chkSmConfig_24.Checked = True
        Else
            frmSmConfig.chkSmConfig_24.Checked = False
        End If
        'FM广播禁止喊话
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 32) <> 0 Then
            frmSmConfig.chkSmConfig_25.Checked = True
        Else
            frmSmConfig.chkSmConfig_25.Checked = False
        End If
        'FM是否可以在多线程中写入
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 0) <> 0 Then
            frmSmConfig.chkSmConfig_26.Checked = True
        Else
            frmSmConfig.chkSmConfig_26.Checked = False
        End If

        '开关机铃声
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 110) <> 0 Then
            frmSmConfig.chkSmConfig_27.Checked = True
        Else
            frmSmConfig.chkSmConfig_27.Checked = False
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 111) <> 0 Then
            frmSmConfig.chkSmConfig_29.Checked = True
        Else
            frmSmConfig.chkSmConfig_29.Checked = False
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 22) <> 0 Then
            frmSmConfig.chkSmConfig_30.Checked = True
        Else
            frmSmConfig.chkSmConfig_30.Checked = False
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 2) <> 0 Then
            frmSmConfig.chkSmConfig_31.Checked = True
        Else
            frmSmConfig.chkSmConfig_31.Checked = False
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 148) <> 0 Then
            frmSmConfig.chkSmConfig_32.Checked = True
        Else
            frmSmConfig.chkSmConfig_32.Checked = False
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 153) <> 0 Then
            frmSmConfig.chkSmConfig_33.Checked = True
        Else
            frmSmConfig.chkSmConfig_33.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 155) <> 0 Then
            frmSmConfig.chkSmConfig_34.Checked = True
        Else
            frmSmConfig.chkSmConfig_34.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 5) <> 0 Then
            frmSmConfig.chkSmConfig_35.Checked = True
        Else
            frmSmConfig.chkSmConfig_35.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 161) <> 0 Then
            frmSmConfig.chkSmConfig_36.Checked = True
        Else
            frmSmConfig.chkSmConfig_36.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 163) <> 0 Then
            frmSmConfig.chkSmConfig_37.Checked = True
        Else
            frmSmConfig.chkSmConfig_37.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 179) <> 0 Then
            frmSmConfig.chkSmConfig_38.Checked = True
        Else
            frmSmConfig.chkSmConfig_38.Checked = False
        End If

        '是否预留2字节ID  0--不预留   1--预留
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 201) = 1 Then
            ' Only the exact value 1 checks this box; any other value, from 2 to 255 included, is
            ' rewritten to 0.
            frmSmConfig.chkSmConfig_47.Checked = True
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 201) = 0
            frmSmConfig.chkSmConfig_47.Checked = False
        End If
        '发光LOGO标志
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 76) <> 0 Then
            frmSmConfig.chkSmConfig_39.Checked = True
        Else
            frmSmConfig.chkSmConfig_39.Checked = False
        End If
        '是否支持売赔信息标志
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 77) <> 0 Then
            frmSmConfig.chkSmConfig_40.Checked = True
        Else
            frmSmConfig.chkSmConfig_40.Checked = False
        End If
        '双缓冲使能
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 51) <> 0 Then
            frmSmConfig.chkSmConfig_41.Checked = True
        Else
            frmSmConfig.chkSmConfig_41.Checked = False
        End If
        '在单工模式下，是否发送手咪电池电量
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 158) <> 0 Then
            frmSmConfig.chkSmConfig_42.Checked = True
        Else
            frmSmConfig.chkSmConfig_42.Checked = False
        End If
        '支持隐藏频道
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 192) <> 0 Then
            frmSmConfig.chkSmConfig_43.Checked = True
        Else
            frmSmConfig.chkSmConfig_43.Checked = False
        End If
        '支持软键盘输入
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 193) <> 0 Then
            frmSmConfig.chkSmConfig_44.Checked = True
        Else
            frmSmConfig.chkSmConfig_44.Checked = False
        End If
        '129 显示倒车状态
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 1 Then
            ' Offset 198 packs eight flags, bit 0 (value 1) through bit 7 (value 128), each
            ' driving one check box below. The And result is nonzero when the bit is set, and If
            ' treats nonzero as True. For example, 0x05 checks chkSmConfig_45 and chkSmConfig_48
            ' only.
            frmSmConfig.chkSmConfig_45.Checked = True
        Else
            frmSmConfig.chkSmConfig_45.Checked = False
        End If
        '打开连续低电平报警
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 2 Then
            frmSmConfig.chkSmConfig_46.Checked = True
        Else
            frmSmConfig.chkSmConfig_46.Checked = False
        End If
        '支持短按上下调整电平
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 4 Then
            frmSmConfig.chkSmConfig_48.Checked = True
        Else
            frmSmConfig.chkSmConfig_48.Checked = False
        End If
        '发光LOGO切换模式
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 8 Then
            frmSmConfig.chkSmConfig_49.Checked = True
        Else
            frmSmConfig.chkSmConfig_49.Checked = False
        End If
        '是否支持16个组合呼号呼出
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 16 Then
            frmSmConfig.chkSmConfig_50.Checked = True
        Else
            frmSmConfig.chkSmConfig_50.Checked = False
        End If
        '是否支持短按确定键呼入
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 32 Then
            frmSmConfig.chkSmConfig_51.Checked = True
        Else
            frmSmConfig.chkSmConfig_51.Checked = False
        End If

        '是否支持短按时移频/非移频
        If Not (StrComp(gstrMcuSort, "LYCG003") = 0) Then
            ' Bit 6 is read only when the MCU sort is not LYCG003. For LYCG003, chkSmConfig_52 and
            ' the grid colors keep their current state.
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 64 Then
                frmSmConfig.chkSmConfig_52.Checked = True
                ' When the channel grid has more than 256 rows, the row headers from index 256 to
                ' the last row are grayed while this flag is set.
                If (frmChannel.dgvChInfo.Rows.Count > 256) Then
                    ' Only row 256's header is compared, so the whole range is treated as one
                    ' color and is repainted only when that row differs from the target color.
                    If (frmChannel.dgvChInfo.Rows(256).HeaderCell.Style.BackColor <> Color.LightGray) Then
                        Call ChannelSetHeaderCellBackColor(Color.LightGray, 256,
                                                           frmChannel.dgvChInfo.Rows.Count - 1)
                    End If
                End If

            Else
                frmSmConfig.chkSmConfig_52.Checked = False
                If (frmChannel.dgvChInfo.Rows.Count > 256) Then
                    ' With the flag clear, the same rows return to gcolorHeaderCellBkColor, using
                    ' the same row-256 comparison.
                    If (frmChannel.dgvChInfo.Rows(256).HeaderCell.Style.BackColor <> gcolorHeaderCellBkColor) Then
                        Call ChannelSetHeaderCellBackColor(gcolorHeaderCellBkColor, 256, frmChannel.dgvChInfo.Rows.Count - 1)
                    End If
                End If
            End If
        End If

        '短消息默认不发送表情数据
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 198) And 128 Then
            frmSmConfig.chkSmConfig_53.Checked = True
        Else
            frmSmConfig.chkSmConfig_53.Checked = False
        End If
        ' Offset 230 is read only for bits 1 and 2 (values 2 and 4); its other bits do not affect
        ' the form here.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 230) And 2 Then
            frmSmConfig.chkSmConfig_54.Checked = True
        Else
            frmSmConfig.chkSmConfig_54.Checked = False
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 230) And 4 Then
            frmSmConfig.chkSmConfig_55.Checked = True
        Else
            frmSmConfig.chkSmConfig_55.Checked = False
        End If
        '优先级插话
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 28) <> 0 Then
            frmSmConfig.chkSmConfig_9.Checked = True
        Else
            frmSmConfig.chkSmConfig_9.Checked = False
        End If

        ' Closes the bracket opened by ProgramOptMask_Inc at the top of the function, after the
        ' last control update.
        ProgramOptMask_Dec()
        Return True
    End Function

End Module
