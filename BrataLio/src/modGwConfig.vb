''' <summary>
''' Loads the device settings held in the shared byte buffer gbytMcuFlash into the frmGwConfig form,
''' and turns the form's text fields back into bytes in that buffer. GwConfigInitOp first runs
''' GwConfigShowFace, which sets captions from mstrSoftFace or from a gintLangSel table and clears
''' and refills its item lists. It then runs GwConfigFetchConfig, which picks one of three byte
''' layouts from the exact value of gstrMcuFlashVolumeSort. For each setting, GwConfigFetchConfig
''' writes an out-of-range byte back to a default inside the buffer, then turns the byte into a list
''' index or a check state. That order is required because the stored bytes are used directly as
''' indexes into the lists GwConfigShowFace has just built. GwConfig_CodeToShow and
''' GwConfig_ShowToCode move the two text blocks between the buffer and the form for the first two
''' layouts, and each ProgramOptMask_Inc is matched by a ProgramOptMask_Dec before a normal return.
''' </summary>
Module modGwConfig
    ''' <summary>
    ''' 门岗设置控制初始化
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfigInitOp() As Boolean
        ' Any runtime error in either call below lands at lblErrProc, including the one
        ' GwConfigFetchConfig rethrows; a run without errors leaves at the Return True before the
        ' label.
        On Error GoTo lblErrProc

        ' Raised once here and lowered once on each exit path, so the counter ends where it
        ' started whether the two calls succeed or fail.
        ProgramOptMask_Inc()

        ' Must run before GwConfigFetchConfig, because the fetch sets SelectedIndex on lists built
        ' here and compares a stored byte with cboGwConfig_8.Items.Count, which this call sizes.
        Call GwConfigShowFace()
        Call GwConfigFetchConfig()

        ProgramOptMask_Dec()
        Return True

' When GwConfigFetchConfig fails, it has already lowered its own increment before rethrowing, so
' this Dec balances only the increment made at the top of this function.
lblErrProc:
        ProgramOptMask_Dec()
        ' Reports the error with this function's name as context, then returns False instead of
        ' passing the error further up.
        modShowHint.ShowErr("modGwConfig->GwConfigInitOp")
        Return False
    End Function

    ''' <summary>
    ''' 获取配置
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfigFetchConfig() As Boolean
        ' An error from a SelectedIndex assignment jumps to lblErrProc, which decrements the mask
        ' once and passes the error on to the caller.
        On Error GoTo lblErrProc

        ' Matched by the Dec before the success return and by the one in the error path.
        ProgramOptMask_Inc()

        ' The three layout checks are separate If blocks using exact string matches; a value that
        ' matches none leaves the form untouched and still returns True.
        If gstrMcuFlashVolumeSort = "STM32F072RBT6_128K_0" Then
            ' Each setting is checked and corrected in gbytMcuFlash itself, so the buffer and the
            ' form agree afterwards; here a value above 4 is capped at 4, which fits the five
            ' entries 0 to 4 of cboGwConfig_0.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 59) > 4 Then
                gbytMcuFlash(giCONFIG_FIR_ADDR + 59) = 4
            End If
            BrataLio.frmGwConfig.cboGwConfig_0.SelectedIndex = gbytMcuFlash(giCONFIG_FIR_ADDR + 59) '音频输入增益

            ' cboGwConfig_1 holds nine entries, a text item followed by 30 to 240 in steps of 30,
            ' so indexes 0 to 8 are valid; anything larger becomes 4, which shows 120.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 51) > 8 Then
                gbytMcuFlash(giCONFIG_FIR_ADDR + 51) = 4
            End If
            BrataLio.frmGwConfig.cboGwConfig_1.SelectedIndex = gbytMcuFlash(giCONFIG_FIR_ADDR + 51) '音频输出增益

            ' cboGwConfig_7 has 101 entries where index n shows n / 10, so a stored 25 selects
            ' 2.5; values above 100 fall back to index 0, the text item.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 82) > 100 Then
                gbytMcuFlash(giCONFIG_FIR_ADDR + 82) = 0
            End If
            frmGwConfig.cboGwConfig_7.SelectedIndex = gbytMcuFlash(giCONFIG_FIR_ADDR + 82) '报号音量

            ' Values above 7 are replaced by 2 before they are used as the selection.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 96) > 7 Then
                gbytMcuFlash(giCONFIG_FIR_ADDR + 96) = 2
            End If
            BrataLio.frmGwConfig.cboGwConfig_5.SelectedIndex = gbytMcuFlash(giCONFIG_FIR_ADDR + 96) '对比度

            ' GwConfigShowFace filled the interlace list with four or two entries, depending on
            ' offset 11. When offset 11 is nonzero, a stored index at or past Items.Count is reset
            ' to 0 before it is used as SelectedIndex.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 11) <> 0 AndAlso gbytMcuFlash(giCONFIG_FIR_ADDR + 144) >= BrataLio.frmGwConfig.cboGwConfig_8.Items.Count Then
                gbytMcuFlash(giCONFIG_FIR_ADDR + 144) = 0 '防止配置的隔行列表与软件时实列表不符
            End If
            ' With offset 11 nonzero, the four-entry list is in place and the already limited byte
            ' at offset 144 selects its entry directly.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 11) <> 0 Then '软件隔行与硬件隔行同步
                BrataLio.frmGwConfig.cboGwConfig_8.SelectedIndex = gbytMcuFlash(giCONFIG_FIR_ADDR + 144) '隔行显示
            Else
                ' With offset 11 zero, the list has only two entries, so the byte is folded: 0
                ' selects the first entry and any other value selects the second.
                If gbytMcuFlash(giCONFIG_FIR_ADDR + 144) = 0 Then
                    BrataLio.frmGwConfig.cboGwConfig_8.SelectedIndex = 0
                Else
                    BrataLio.frmGwConfig.cboGwConfig_8.SelectedIndex = 1
                    ' The second entry of the two-entry list shows the same text as index 3 of the
                    ' four-entry list, so the buffer is rewritten to 3 to keep one encoding for
                    ' both list shapes; a stored 2, for example, becomes 3.
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 144) = 3
                End If
            End If

            ' Check boxes treat 0 as unchecked and any nonzero byte as checked, and the byte
            ' itself is not rewritten.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 25) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_0.Checked = False '按键提示音
            Else
                BrataLio.frmGwConfig.chkGwConfig_0.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 50) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1.Checked = False '按键锁定
            Else
                BrataLio.frmGwConfig.chkGwConfig_1.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 52) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2.Checked = False '数字音码器
            Else
                BrataLio.frmGwConfig.chkGwConfig_2.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 26) = 0 Then
                frmGwConfig.chkGwConfig_3.Checked = False '待机显示
            Else
                frmGwConfig.chkGwConfig_3.Checked = True
            End If

            ' Unlike the other flags, offset 49 is compared with 90: exactly 90 clears the box,
            ' and every other value, including 0, sets it.
            If gbytMcuFlash(giCONFIG_FIR_ADDR + 49) = 90 Then
                frmGwConfig.chkGwConfig_4.Checked = False '初始模式
            Else
                frmGwConfig.chkGwConfig_4.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 23) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_5.Checked = False '报号选择
            Else
                BrataLio.frmGwConfig.chkGwConfig_5.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 24) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_6.Checked = False '板间口令
            Else
                BrataLio.frmGwConfig.chkGwConfig_6.Checked = True
            End If

            If gbytMcuFlash(giCONFIG_FIR_ADDR + 115) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_7.Checked = False '双工守听
            Else
                BrataLio.frmGwConfig.chkGwConfig_7.Checked = True
            End If

            ' Fills this layout's two text boxes from the text blocks in gbytMcuFlash through
            ' GwConfig_CodeToShow.
            Call GwConfig_CodeToShow(1)
            Call GwConfig_CodeToShow(2)

            ' The bytes at giIIC_FLASHADDR_START + 2048 + 128 + n go to SelectedIndex with no
            ' bounds check, so each must already be a valid index for its list, and an invalid one
            ' jumps to lblErrProc; offsets 14, 15, 22 and 23 have no control.
            BrataLio.frmGwConfig.cboGwConfig_9000.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 0)
            BrataLio.frmGwConfig.cboGwConfig_9001.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 1)
            BrataLio.frmGwConfig.cboGwConfig_9002.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 2)
            BrataLio.frmGwConfig.cboGwConfig_9003.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 3)
            BrataLio.frmGwConfig.cboGwConfig_9004.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 4)
            BrataLio.frmGwConfig.cboGwConfig_9005.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 5)
            BrataLio.frmGwConfig.cboGwConfig_9006.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 6)
            BrataLio.frmGwConfig.cboGwConfig_9007.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 7)
            BrataLio.frmGwConfig.cboGwConfig_9008.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 8)
            BrataLio.frmGwConfig.cboGwConfig_9009.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 9)
            BrataLio.frmGwConfig.cboGwConfig_9010.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 10)
            BrataLio.frmGwConfig.cboGwConfig_9011.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 11)
            BrataLio.frmGwConfig.cboGwConfig_9012.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 12)
            BrataLio.frmGwConfig.cboGwConfig_9013.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 13)
            BrataLio.frmGwConfig.cboGwConfig_9016.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 16)
            BrataLio.frmGwConfig.cboGwConfig_9017.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 17)
            BrataLio.frmGwConfig.cboGwConfig_9018.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 18)
            BrataLio.frmGwConfig.cboGwConfig_9019.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 19)
            BrataLio.frmGwConfig.cboGwConfig_9020.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 20)
            BrataLio.frmGwConfig.cboGwConfig_9021.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 21)
            BrataLio.frmGwConfig.cboGwConfig_9024.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 24)
            BrataLio.frmGwConfig.cboGwConfig_9025.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 25)
            BrataLio.frmGwConfig.cboGwConfig_9026.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 26)
            BrataLio.frmGwConfig.cboGwConfig_9027.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 27)
            BrataLio.frmGwConfig.cboGwConfig_9028.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 28)
            BrataLio.frmGwConfig.cboGwConfig_9029.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 29)
            BrataLio.frmGwConfig.cboGwConfig_9030.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 30)
            BrataLio.frmGwConfig.cboGwConfig_9031.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 31)
            BrataLio.frmGwConfig.cboGwConfig_9032.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 32)
            BrataLio.frmGwConfig.cboGwConfig_9033.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 33)
            BrataLio.frmGwConfig.cboGwConfig_9034.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 34)
            BrataLio.frmGwConfig.cboGwConfig_9035.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 35)
            BrataLio.frmGwConfig.cboGwConfig_9036.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 36)
            BrataLio.frmGwConfig.cboGwConfig_9037.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2048 + 128 + 37)
        End If

        ' The second layout is shared by two strings and keeps its settings at
        ' giIIC_FLASHADDR_START + n with no 2048 shift, using the same check-then-select pattern.
        If gstrMcuFlashVolumeSort = "STM32F030R8T6_64K_0" Or gstrMcuFlashVolumeSort = "STM32F030C8T6_64K_0" Then
            If gbytMcuFlash(giIIC_FLASHADDR_START + 20) > 4 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 20) = 4 '音频输入增益
            End If
            ' Capped at 4 to fit the five entries of cboGwConfig_1000.
            BrataLio.frmGwConfig.cboGwConfig_1000.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 20) '音频输入增益

            If gbytMcuFlash(giIIC_FLASHADDR_START + 11) > 8 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 11) = 4
            End If
            ' Uses the same nine-entry gain list as cboGwConfig_1, and out-of-range values become
            ' 4.
            BrataLio.frmGwConfig.cboGwConfig_1001.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 11) '音频输出增益

            If gbytMcuFlash(giIIC_FLASHADDR_START + 16) > 100 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 16) = 0
            End If
            ' Offset 16 also drives chkGwConfig_1007 further down, so the value settled here is
            ' the one that check box reads.
            frmGwConfig.cboGwConfig_1002.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 16) '报号音量

            If gbytMcuFlash(giIIC_FLASHADDR_START + 0) > 2 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 0) = 0
            End If
            ' cboGwConfig_1003 has three entries, so only 0 to 2 are kept and anything else
            ' becomes 0.
            BrataLio.frmGwConfig.cboGwConfig_1003.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 0) '码盘分辨率

            If gbytMcuFlash(giIIC_FLASHADDR_START + 2) > 250 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 2) = 15
            End If
            ' cboGwConfig_1004 has 251 entries, with a text item at index 0 and index n showing n
            ' * 2; the fallback 15 therefore shows 30, and the largest valid byte, 250, shows 500.
            BrataLio.frmGwConfig.cboGwConfig_1004.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 2) '电台显示延时时间

            If gbytMcuFlash(giIIC_FLASHADDR_START + 4) > 6 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 4) = 5
            End If
            BrataLio.frmGwConfig.cboGwConfig_1005.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 4) '待机音量

            ' Offset 5 must lie between 5 and 249 because the list index is the byte minus 5, and
            ' both tests reset a value outside that window to 39.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 5) < 5 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 5) = 39
            End If
            If gbytMcuFlash(giIIC_FLASHADDR_START + 5) >= 250 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 5) = 39
            End If
            ' cboGwConfig_1006 was filled for n = 5 to 249 with (n + 1) / 20, so byte 39 gives
            ' index 34 and the text 2.00, while byte 5 gives index 0 and 0.30.
            BrataLio.frmGwConfig.cboGwConfig_1006.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 5) - 5 '工作门限

            If gbytMcuFlash(giIIC_FLASHADDR_START + 6) > 1 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 6) = 1
            End If
            ' Only 0 and 1 match the two entries of cboGwConfig_1007, and larger values are forced
            ' to 1.
            BrataLio.frmGwConfig.cboGwConfig_1007.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 6) '监听带延时

            If gbytMcuFlash(giIIC_FLASHADDR_START + 8) > 5 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 8) = 1
            End If
            ' Six entries, so 0 to 5 are valid and anything larger becomes 1.
            BrataLio.frmGwConfig.cboGwConfig_1008.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 8) '隔行显示

            If gbytMcuFlash(giIIC_FLASHADDR_START + 14) > 8 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 14) = 0
            End If
            ' Nine entries, so 0 to 8 are valid and larger values become 0.
            BrataLio.frmGwConfig.cboGwConfig_1009.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 14) '按键锁定

            ' Here a value above the limit is capped at the limit itself, 3, rather than reset to
            ' a separate default.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 17) > 3 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 17) = 3
            End If
            BrataLio.frmGwConfig.cboGwConfig_1010.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 17) '接收主动静噪

            ' Capped at 7.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 18) > 7 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 18) = 7
            End If
            BrataLio.frmGwConfig.cboGwConfig_1011.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 18) '发射超时时间

            ' Above 7 becomes 2, not the cap.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 19) > 7 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 19) = 2
            End If
            BrataLio.frmGwConfig.cboGwConfig_1012.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 19) '发射超时提示间隔时间

            ' Above 16 becomes 8.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 32) > 16 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 32) = 8
            End If
            BrataLio.frmGwConfig.cboGwConfig_1013.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 32) '对比度

            ' Every check box in this block follows the same rule as the first layout: 0 unchecks,
            ' and any nonzero byte checks.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 3) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1000.Checked = False '双待保持
            Else
                BrataLio.frmGwConfig.chkGwConfig_1000.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 1) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1001.Checked = False '双待优先
            Else
                BrataLio.frmGwConfig.chkGwConfig_1001.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 7) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1002.Checked = False '数字音码器
            Else
                BrataLio.frmGwConfig.chkGwConfig_1002.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 12) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1003.Checked = False '板间口令
            Else
                BrataLio.frmGwConfig.chkGwConfig_1003.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 10) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_1004.Checked = False '初始显示
            Else
                BrataLio.frmGwConfig.chkGwConfig_1004.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 9) = 0 Then
                frmGwConfig.chkGwConfig_1005.Checked = False '是否支持电台信息学呼
            Else
                frmGwConfig.chkGwConfig_1005.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 15) = 0 Then
                frmGwConfig.chkGwConfig_1006.Checked = False '按键语音提示
            Else
                frmGwConfig.chkGwConfig_1006.Checked = True
            End If

            ' Reads the same byte as the volume list at offset 16, so any nonzero volume index
            ' checks this box and index 0 clears it.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 16) = 0 Then
                frmGwConfig.chkGwConfig_1007.Checked = False '通道语音提示
            Else
                frmGwConfig.chkGwConfig_1007.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 21) = 0 Then
                frmGwConfig.chkGwConfig_1008.Checked = False '免提开关标志
            Else
                frmGwConfig.chkGwConfig_1008.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 25) = 0 Then
                frmGwConfig.chkGwConfig_1009.Checked = False '夜间背光模式
            Else
                frmGwConfig.chkGwConfig_1009.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 29) = 0 Then
                frmGwConfig.chkGwConfig_1010.Checked = False '板间口令
            Else
                frmGwConfig.chkGwConfig_1010.Checked = True
            End If

            ' In this layout the text goes to txtGwConfig_1000 and txtGwConfig_1001.
            Call GwConfig_CodeToShow(1)
            Call GwConfig_CodeToShow(2)

            ' Reuses the cboGwConfig_9000 series, reading it from giIIC_FLASHADDR_START + 128 + n
            ' without bounds checks, so an invalid byte leads to lblErrProc.
            BrataLio.frmGwConfig.cboGwConfig_9000.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 0)
            BrataLio.frmGwConfig.cboGwConfig_9001.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 1)
            BrataLio.frmGwConfig.cboGwConfig_9002.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 2)
            BrataLio.frmGwConfig.cboGwConfig_9003.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 3)
            BrataLio.frmGwConfig.cboGwConfig_9004.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 4)
            BrataLio.frmGwConfig.cboGwConfig_9005.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 5)
            BrataLio.frmGwConfig.cboGwConfig_9006.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 6)
            BrataLio.frmGwConfig.cboGwConfig_9007.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 7)
            BrataLio.frmGwConfig.cboGwConfig_9008.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 8)
            BrataLio.frmGwConfig.cboGwConfig_9009.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 9)
            BrataLio.frmGwConfig.cboGwConfig_9010.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 10)
            BrataLio.frmGwConfig.cboGwConfig_9011.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 11)
            BrataLio.frmGwConfig.cboGwConfig_9012.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 12)
            BrataLio.frmGwConfig.cboGwConfig_9013.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 13)
            BrataLio.frmGwConfig.cboGwConfig_9016.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 16)
            BrataLio.frmGwConfig.cboGwConfig_9017.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 17)
            BrataLio.frmGwConfig.cboGwConfig_9018.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 18)
            BrataLio.frmGwConfig.cboGwConfig_9019.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 19)
            BrataLio.frmGwConfig.cboGwConfig_9020.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 20)
            BrataLio.frmGwConfig.cboGwConfig_9021.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 21)
            BrataLio.frmGwConfig.cboGwConfig_9024.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 24)
            BrataLio.frmGwConfig.cboGwConfig_9025.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 25)
            BrataLio.frmGwConfig.cboGwConfig_9026.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 26)
            BrataLio.frmGwConfig.cboGwConfig_9027.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 27)
            BrataLio.frmGwConfig.cboGwConfig_9028.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 28)
            BrataLio.frmGwConfig.cboGwConfig_9029.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 29)
            BrataLio.frmGwConfig.cboGwConfig_9030.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 30)
            BrataLio.frmGwConfig.cboGwConfig_9031.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 31)
            BrataLio.frmGwConfig.cboGwConfig_9032.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 32)
            BrataLio.frmGwConfig.cboGwConfig_9033.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 33)
            BrataLio.frmGwConfig.cboGwConfig_9034.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 34)
            BrataLio.frmGwConfig.cboGwConfig_9035.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 35)
            BrataLio.frmGwConfig.cboGwConfig_9036.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 36)
            BrataLio.frmGwConfig.cboGwConfig_9037.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 128 + 37)
        End If


        ' The third layout uses a base of giIIC_FLASHADDR_START + 512 and has no text-block
        ' fields, so GwConfig_CodeToShow is not called here.
        If gstrMcuFlashVolumeSort = "HR8P506_36K_0" Then
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 11) > 8 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 11) = 4
            End If
            ' The nine-entry gain list again, with values above 8 becoming 4.
            BrataLio.frmGwConfig.cboGwConfig_2001.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 11) '音频输出增益

            ' cboGwConfig_2003 has three entries, so anything above 2 becomes 0.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 0) > 2 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 0) = 0
            End If
            BrataLio.frmGwConfig.cboGwConfig_2003.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 0) '码盘分辨率

            ' The list has 251 entries and index n shows n * 2, so the fallback 15 shows 30.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 2) > 250 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 2) = 15
            End If
            BrataLio.frmGwConfig.cboGwConfig_2004.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 2) '电台显示延时时间

            ' Uses the same 5 to 249 window and fallback 39 as the second layout, and the index is
            ' again the byte minus 5.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) < 5 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) = 39
            End If
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) >= 250 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) = 39
            End If
            BrataLio.frmGwConfig.cboGwConfig_2006.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) - 5 '工作门限

            ' cboGwConfig_2008 has six entries, so values above 5 become 1.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 8) > 5 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 8) = 1
            End If
            BrataLio.frmGwConfig.cboGwConfig_2008.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 8) '对比度

            ' cboGwConfig_2009 holds entries 646, 1061 and 684 of mstrSoftFace in that order, so
            ' the fallback 1 selects the middle one.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 14) > 2 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 14) = 1
            End If
            BrataLio.frmGwConfig.cboGwConfig_2009.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 14) 'MIC增益

            ' Values above 7 become 2.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 16) > 7 Then
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 16) = 2
            End If
            BrataLio.frmGwConfig.cboGwConfig_2010.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 16) '对讲音量

            ' The same rule applies here as in the other layouts: zero unchecks, and nonzero
            ' checks.
            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 3) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2000.Checked = False '双待保持
            Else
                BrataLio.frmGwConfig.chkGwConfig_2000.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 1) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2001.Checked = False '双待优先
            Else
                BrataLio.frmGwConfig.chkGwConfig_2001.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 7) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2002.Checked = False '数字音码器
            Else
                BrataLio.frmGwConfig.chkGwConfig_2002.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 12) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2003.Checked = False '板间口令
            Else
                BrataLio.frmGwConfig.chkGwConfig_2003.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 10) = 0 Then
                BrataLio.frmGwConfig.chkGwConfig_2004.Checked = False '初始显示
            Else
                BrataLio.frmGwConfig.chkGwConfig_2004.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 9) = 0 Then
                frmGwConfig.chkGwConfig_2005.Checked = False '是否支持电台信息学呼
            Else
                frmGwConfig.chkGwConfig_2005.Checked = True
            End If

            If gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 13) = 0 Then
                frmGwConfig.chkGwConfig_2006.Checked = False '是否写入地址到EEPROM
            Else
                frmGwConfig.chkGwConfig_2006.Checked = True
            End If

            ' A third read of the cboGwConfig_9000 series, this time from base + 512 + 80 + n,
            ' again without bounds checks.
            BrataLio.frmGwConfig.cboGwConfig_9000.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 0)
            BrataLio.frmGwConfig.cboGwConfig_9001.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 1)
            BrataLio.frmGwConfig.cboGwConfig_9002.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 2)
            BrataLio.frmGwConfig.cboGwConfig_9003.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 3)
            BrataLio.frmGwConfig.cboGwConfig_9004.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 4)
            BrataLio.frmGwConfig.cboGwConfig_9005.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 5)
            BrataLio.frmGwConfig.cboGwConfig_9006.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 6)
            BrataLio.frmGwConfig.cboGwConfig_9007.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 7)
            BrataLio.frmGwConfig.cboGwConfig_9008.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 8)
            BrataLio.frmGwConfig.cboGwConfig_9009.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 9)
            BrataLio.frmGwConfig.cboGwConfig_9010.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 10)
            BrataLio.frmGwConfig.cboGwConfig_9011.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 11)
            BrataLio.frmGwConfig.cboGwConfig_9012.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 12)
            BrataLio.frmGwConfig.cboGwConfig_9013.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 13)
            BrataLio.frmGwConfig.cboGwConfig_9016.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 16)
            BrataLio.frmGwConfig.cboGwConfig_9017.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 17)
            BrataLio.frmGwConfig.cboGwConfig_9018.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 18)
            BrataLio.frmGwConfig.cboGwConfig_9019.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 19)
            BrataLio.frmGwConfig.cboGwConfig_9020.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 20)
            BrataLio.frmGwConfig.cboGwConfig_9021.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 21)
            BrataLio.frmGwConfig.cboGwConfig_9024.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 24)
            BrataLio.frmGwConfig.cboGwConfig_9025.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 25)
            BrataLio.frmGwConfig.cboGwConfig_9026.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 26)
            BrataLio.frmGwConfig.cboGwConfig_9027.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 27)
            BrataLio.frmGwConfig.cboGwConfig_9028.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 28)
            BrataLio.frmGwConfig.cboGwConfig_9029.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 29)
            BrataLio.frmGwConfig.cboGwConfig_9030.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 30)
            BrataLio.frmGwConfig.cboGwConfig_9031.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 31)
            BrataLio.frmGwConfig.cboGwConfig_9032.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 32)
            BrataLio.frmGwConfig.cboGwConfig_9033.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 33)
            BrataLio.frmGwConfig.cboGwConfig_9034.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 34)
            BrataLio.frmGwConfig.cboGwConfig_9035.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 35)
            BrataLio.frmGwConfig.cboGwConfig_9036.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 36)
            BrataLio.frmGwConfig.cboGwConfig_9037.SelectedIndex = gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 80 + 37)
        End If

        ' Lowers the increment from the top of the function on the success path.
        ProgramOptMask_Dec()
        Return True

lblErrProc:
        ' The exception is taken from Err before ProgramOptMask_Dec runs, so nothing that call
        ' does to Err can replace it; rethrowing hands it to the caller, where GwConfigInitOp
        ' reports it.
        Dim exFetch As Exception = Err.GetException()
        ProgramOptMask_Dec()
        Throw exFetch
    End Function

    ''' <summary>
    ''' 设置
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfigShowFace() As Boolean

        ' A local table of 101 strings, of which only indexes 0 to 25 are assigned; 10 to 13, 22
        ' and 23 carry the captions that are not taken from mstrSoftFace.
        Dim mstrTemp(100) As String
        Dim intI As Integer

        ' Captions for the first layout's controls come from the shared mstrSoftFace table by
        ' fixed index.
        BrataLio.frmGwConfig.lblGwConfig_0.Text = mstrSoftFace(663) '设置

        BrataLio.frmGwConfig.lblGwConfig_1.Text = mstrSoftFace(664) '工作模式

        BrataLio.frmGwConfig.lblGwConfig_2.Text = mstrSoftFace(677) '双待优先:

        BrataLio.frmGwConfig.lblGwConfig_3.Text = mstrSoftFace(678) '数字音码器:

        BrataLio.frmGwConfig.lblGwConfig_4.Text = mstrSoftFace(679) '板间口令:

        BrataLio.frmGwConfig.lblGwConfig_5.Text = mstrSoftFace(685) '对比度:

        BrataLio.frmGwConfig.lblGwConfig_7.Text = mstrSoftFace(437) '报号音量:

        BrataLio.frmGwConfig.chkGwConfig_0.Text = mstrSoftFace(665) '双待保持

        BrataLio.frmGwConfig.chkGwConfig_1.Text = mstrSoftFace(666) '双待优先

        BrataLio.frmGwConfig.chkGwConfig_2.Text = mstrSoftFace(667) '待机显示

        BrataLio.frmGwConfig.chkGwConfig_3.Text = mstrSoftFace(668) '初始模式

        BrataLio.frmGwConfig.chkGwConfig_4.Text = mstrSoftFace(669) '定位音码器

        BrataLio.frmGwConfig.chkGwConfig_5.Text = mstrSoftFace(671) '板间口令

        BrataLio.frmGwConfig.chkGwConfig_6.Text = mstrSoftFace(674) '报号选择

        BrataLio.frmGwConfig.chkGwConfig_7.Text = mstrSoftFace(680) '双工守听

        ' Each list is cleared before refilling, so repeated calls do not append duplicates and an
        ' item's position stays equal to the value stored in the buffer.
        BrataLio.frmGwConfig.cboGwConfig_0.Items.Clear()
        For intI = 0 To 4
            ' The entries are the strings 0 to 4, so the index and the number shown are the same.
            BrataLio.frmGwConfig.cboGwConfig_0.Items.Add(CStr(intI)) '音频输入增益
        Next
        BrataLio.frmGwConfig.cboGwConfig_1.Items.Clear()
        ' Index 0 is a text item, and indexes 1 to 8 show intI * 30 followed by entry 676; index
        ' 3, for example, shows 90.
        BrataLio.frmGwConfig.cboGwConfig_1.Items.Add(mstrSoftFace(675)) '音频输出增益:
        For intI = 1 To 8
            BrataLio.frmGwConfig.cboGwConfig_1.Items.Add(intI * 30 & mstrSoftFace(676)) '音频输出增益“dB”
        Next
        BrataLio.frmGwConfig.cboGwConfig_7.Items.Clear()
        BrataLio.frmGwConfig.cboGwConfig_7.Items.Add(mstrSoftFace(675)) '报号音量:
        For intI = 1 To 100
            ' intI / 10 is a floating division, so index 5 shows 0.5 and index 10 shows 1.
            BrataLio.frmGwConfig.cboGwConfig_7.Items.Add(intI / 10 & mstrSoftFace(676)) '报号音量“dB”
        Next
        BrataLio.frmGwConfig.cboGwConfig_8.Items.Clear()
        ' Reads the buffer, so gbytMcuFlash must already hold the device image; a nonzero offset
        ' 11 gives four entries, zero gives two, and GwConfigFetchConfig relies on that shape.
        If gbytMcuFlash(giCONFIG_FIR_ADDR + 11) <> 0 Then '软件隔行与硬件隔行同步
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(438)) '隔行显示
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(439)) '左待机显示
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(440)) '右待机显示
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(441)) '关闭隔行显示
        Else
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(438)) '隔行显示
            BrataLio.frmGwConfig.cboGwConfig_8.Items.Add(mstrSoftFace(441)) '关闭隔行显示
        End If

        ' A gintLangSel of 1 or 2 picks one of the two Chinese tables, and any other value falls
        ' through to English.
        Select Case gintLangSel
            Case 1 '简体中文
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "音频输入增益"
                mstrTemp(11) = "音频输出增益"
                mstrTemp(12) = "报号音量"
                mstrTemp(13) = "对比度"
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "按键提示音"
                mstrTemp(23) = "按键锁定"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
            Case 2 '繁体中文
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "音頻輸入增益"
                mstrTemp(11) = "音頻輸出增益"
                mstrTemp(12) = "報號音量"
                mstrTemp(13) = "對比度 "
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "按鍵提示音"
                mstrTemp(23) = "按鍵鎖定"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
            Case Else
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "Voice Input Gain"
                mstrTemp(11) = "Voice Output Gain"
                mstrTemp(12) = "An Volume"
                mstrTemp(13) = "Contrast Ratio"
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "Keyboard Tone"
                mstrTemp(23) = "Keyboard Lock"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
        End Select

        ' Captions and lists for all three layouts are filled on every call, without checking
        ' gstrMcuFlashVolumeSort.
        BrataLio.frmGwConfig.lblGwConfig_1000.Text = mstrSoftFace(663) '设置

        BrataLio.frmGwConfig.lblGwConfig_1001.Text = mstrSoftFace(664) '工作模式

        BrataLio.frmGwConfig.lblGwConfig_1002.Text = mstrSoftFace(679) '板间口令:

        BrataLio.frmGwConfig.lblGwConfig_1003.Text = mstrSoftFace(1170) '码盘分辨率

        BrataLio.frmGwConfig.lblGwConfig_1004.Text = mstrSoftFace(1164) '电台显示延时时间

        BrataLio.frmGwConfig.lblGwConfig_1005.Text = mstrSoftFace(1700) '待机音量

        BrataLio.frmGwConfig.lblGwConfig_1006.Text = mstrSoftFace(1398) '工作门限

        BrataLio.frmGwConfig.lblGwConfig_1007.Text = mstrSoftFace(1710) '监听带延时

        BrataLio.frmGwConfig.lblGwConfig_1008.Text = mstrSoftFace(1176) '隔行显示

        BrataLio.frmGwConfig.lblGwConfig_1009.Text = mstrSoftFace(1708) '按键锁定

        ' These four labels take their text from the language table built just above.
        BrataLio.frmGwConfig.lblGwConfig_1010.Text = mstrTemp(10) '音频输入增益

        BrataLio.frmGwConfig.lblGwConfig_1011.Text = mstrTemp(11) '音频输出增益

        BrataLio.frmGwConfig.lblGwConfig_1012.Text = mstrTemp(12) '报号音量

        BrataLio.frmGwConfig.lblGwConfig_1013.Text = mstrTemp(13) '对比度

        BrataLio.frmGwConfig.lblGwConfig_1052.Text = mstrSoftFace(677) '双待优先:

        BrataLio.frmGwConfig.lblGwConfig_1053.Text = mstrSoftFace(678) '数字音码器:

        BrataLio.frmGwConfig.chkGwConfig_1000.Text = mstrSoftFace(1168) '双待保持

        BrataLio.frmGwConfig.chkGwConfig_1001.Text = mstrSoftFace(1712) '双待优先

        BrataLio.frmGwConfig.chkGwConfig_1002.Text = mstrSoftFace(665) '待机显示

        BrataLio.frmGwConfig.chkGwConfig_1003.Text = mstrSoftFace(667) '初始模式

        BrataLio.frmGwConfig.chkGwConfig_1004.Text = mstrSoftFace(669) '定位音码器

        BrataLio.frmGwConfig.chkGwConfig_1005.Text = mstrSoftFace(668) '板间口令

        BrataLio.frmGwConfig.chkGwConfig_1006.Text = mstrSoftFace(674) '报号选择

        ' Check boxes 1007 and 1008 also take their captions from that table.
        BrataLio.frmGwConfig.chkGwConfig_1007.Text = mstrTemp(22) '按键提示音

        BrataLio.frmGwConfig.chkGwConfig_1008.Text = mstrTemp(23) '按键锁定

        BrataLio.frmGwConfig.chkGwConfig_1009.Text = mstrSoftFace(680) '双工守听

        BrataLio.frmGwConfig.chkGwConfig_1010.Text = mstrSoftFace(681)

        BrataLio.frmGwConfig.cboGwConfig_1000.Items.Clear()
        For intI = 0 To 4
            BrataLio.frmGwConfig.cboGwConfig_1000.Items.Add(CStr(intI)) '音频输入增益
        Next
        BrataLio.frmGwConfig.cboGwConfig_1001.Items.Clear()
        BrataLio.frmGwConfig.cboGwConfig_1001.Items.Add(mstrSoftFace(675)) '音频输出增益:
        For intI = 1 To 8
            BrataLio.frmGwConfig.cboGwConfig_1001.Items.Add(intI * 30 & mstrSoftFace(676)) '音频输出增益“dB”
        Next
        BrataLio.frmGwConfig.cboGwConfig_1002.Items.Clear()
        BrataLio.frmGwConfig.cboGwConfig_1002.Items.Add(mstrSoftFace(675)) '报号音量:
        For intI = 1 To 100
            BrataLio.frmGwConfig.cboGwConfig_1002.Items.Add(intI / 10 & mstrSoftFace(676)) '报号音量“dB”
        Next
        BrataLio.frmGwConfig.cboGwConfig_1003.Items.Clear()
        For intI = 0 To 2
            ' Three captions from consecutive entries, starting at 1183.
            BrataLio.frmGwConfig.cboGwConfig_1003.Items.Add(mstrSoftFace(1183 + intI)) '码盘分辨率
        Next
        BrataLio.frmGwConfig.cboGwConfig_1004.Items.Clear()
        ' Index 0 reuses entry 1183, the same text as the first cboGwConfig_1003 item, and indexes
        ' 1 to 250 show twice the index, from 2 to 500.
        BrataLio.frmGwConfig.cboGwConfig_1004.Items.Add(mstrSoftFace(1183)) '不定时
        For intI = 1 To 250
            BrataLio.frmGwConfig.cboGwConfig_1004.Items.Add(CStr(intI * 2)) '电台显示延时时间
        Next
        BrataLio.frmGwConfig.cboGwConfig_1005.Items.Clear()
        For intI = 0 To 6
            ' Seven captions from consecutive entries, starting at 1730.
            BrataLio.frmGwConfig.cboGwConfig_1005.Items.Add(mstrSoftFace(1730 + intI)) '待机音量
        Next
        BrataLio.frmGwConfig.cboGwConfig_1006.Items.Clear()
        For intI = 5 To 249
            ' Builds 245 entries whose list index is intI - 5, which is why GwConfigFetchConfig
            ' subtracts 5 from the stored byte; intI 5 shows 0.30 and intI 249 shows 12.50.
            BrataLio.frmGwConfig.cboGwConfig_1006.Items.Add(Format((intI + 1) / 20, "0.00")) '工作门限
        Next
        BrataLio.frmGwConfig.cboGwConfig_1007.Items.Clear()
        For intI = 0 To 1
            ' Two captions from entries 1790 and 1791.
            BrataLio.frmGwConfig.cboGwConfig_1007.Items.Add(mstrSoftFace(1790 + intI)) '监听带延时
        Next
        BrataLio.frmGwConfig.cboGwConfig_1008.Items.Clear()
        For intI = 0 To 5
            ' Six captions from consecutive entries, starting at 1779.
            BrataLio.frmGwConfig.cboGwConfig_1008.Items.Add(mstrSoftFace(1779 + intI)) '隔行显示
        Next
        BrataLio.frmGwConfig.cboGwConfig_1009.Items.Clear()
        For intI = 0 To 8
            ' Nine captions from consecutive entries, starting at 1770.
            BrataLio.frmGwConfig.cboGwConfig_1009.Items.Add(mstrSoftFace(1770 + intI)) '按键锁定
        Next

        Select Case gintLangSel
            Case 1 '简体中文
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "音频输入增益"
                mstrTemp(11) = "音频输出增益"
                mstrTemp(12) = "报号音量"
                mstrTemp(13) = ""
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "按键提示音"
                mstrTemp(23) = "按键锁定"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
            Case 2 '繁体中文
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "音頻輸入增益"
                mstrTemp(11) = "音頻輸出增益"
                mstrTemp(12) = "報號音量"
                mstrTemp(13) = ""
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "按鍵提示音"
                mstrTemp(23) = "按鍵鎖定"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
            Case Else
                mstrTemp(0) = ""
                mstrTemp(1) = ""
                mstrTemp(2) = ""
                mstrTemp(3) = ""
                mstrTemp(4) = ""
                mstrTemp(5) = ""
                mstrTemp(6) = ""
                mstrTemp(7) = ""
                mstrTemp(8) = ""
                mstrTemp(9) = ""
                mstrTemp(10) = "Voice Input Gain"
                mstrTemp(11) = "Voice Output Gain"
                mstrTemp(12) = "An Volume"
                mstrTemp(13) = ""
                mstrTemp(14) = ""
                mstrTemp(15) = ""
                mstrTemp(16) = ""
                mstrTemp(17) = ""
                mstrTemp(18) = ""
                mstrTemp(19) = ""
                mstrTemp(20) = ""
                mstrTemp(21) = ""
                mstrTemp(22) = "Keyboard Tone"
                mstrTemp(23) = "Keyboard Lock"
                mstrTemp(24) = ""
                mstrTemp(25) = ""
        End Select

        ' Captions and lists for the third layout's 2000-series controls.
        BrataLio.frmGwConfig.lblGwConfig_2001.Text = mstrSoftFace(664) '工作模式

        BrataLio.frmGwConfig.lblGwConfig_2003.Text = mstrSoftFace(1170) '码盘分辨率

        BrataLio.frmGwConfig.lblGwConfig_2004.Text = mstrSoftFace(1164) '电台显示延时时间

        BrataLio.frmGwConfig.lblGwConfig_2006.Text = mstrSoftFace(1398) '工作门限

        BrataLio.frmGwConfig.lblGwConfig_2008.Text = mstrSoftFace(1176) '隔行显示

        BrataLio.frmGwConfig.lblGwConfig_2009.Text = mstrSoftFace(683) '保号MIC增益

        BrataLio.frmGwConfig.lblGwConfig_2010.Text = mstrSoftFace(685) '对比度:

        BrataLio.frmGwConfig.chkGwConfig_2000.Text = mstrSoftFace(1168) '双待保持

        BrataLio.frmGwConfig.chkGwConfig_2001.Text = mstrSoftFace(1712) '双待优先

        BrataLio.frmGwConfig.chkGwConfig_2002.Text = mstrSoftFace(665) '待机显示

        BrataLio.frmGwConfig.chkGwConfig_2003.Text = mstrSoftFace(667) '初始模式

        BrataLio.frmGwConfig.chkGwConfig_2004.Text = mstrSoftFace(669) '定位音码器

        BrataLio.frmGwConfig.chkGwConfig_2005.Text = mstrSoftFace(668) '板间口令

        BrataLio.frmGwConfig.chkGwConfig_2006.Text = mstrSoftFace(682) '是否写入地址到EEPROM

        BrataLio.frmGwConfig.cboGwConfig_2001.Items.Clear()
        ' The same nine-entry gain list as cboGwConfig_1 and cboGwConfig_1001.
        BrataLio.frmGwConfig.cboGwConfig_2001.Items.Add(mstrSoftFace(675)) '音频输出增益：
        For intI = 1 To 8
            BrataLio.frmGwConfig.cboGwConfig_2001.Items.Add(intI * 30 & mstrSoftFace(676)) '音频输出增益“dB”
        Next
        BrataLio.frmGwConfig.cboGwConfig_2003.Items.Clear()
        For intI = 0 To 2
            BrataLio.frmGwConfig.cboGwConfig_2003.Items.Add(mstrSoftFace(1183 + intI)) '码盘分辨率
        Next
        BrataLio.frmGwConfig.cboGwConfig_2004.Items.Clear()
        BrataLio.frmGwConfig.cboGwConfig_2004.Items.Add(mstrSoftFace(1183)) '不定时
        For intI = 1 To 250
            BrataLio.frmGwConfig.cboGwConfig_2004.Items.Add(CStr(intI * 2)) '电台显示延时时间
        Next
        BrataLio.frmGwConfig.cboGwConfig_2006.Items.Clear()
        For intI = 5 To 249
            ' The same 245-entry threshold list as cboGwConfig_1006.
            BrataLio.frmGwConfig.cboGwConfig_2006.Items.Add(Format((intI + 1) / 20, "0.00")) '工作门限
        Next
        BrataLio.frmGwConfig.cboGwConfig_2008.Items.Clear()
        For intI = 0 To 5
            BrataLio.frmGwConfig.cboGwConfig_2008.Items.Add(mstrSoftFace(1779 + intI)) '隔行显示
        Next
        BrataLio.frmGwConfig.cboGwConfig_2009.Items.Clear()
        ' The order here fixes the stored values: 0 is the first caption, 1 the second and 2 the
        ' third.
        BrataLio.frmGwConfig.cboGwConfig_2009.Items.Add(mstrSoftFace(646)) '较高
        BrataLio.frmGwConfig.cboGwConfig_2009.Items.Add(mstrSoftFace(1061)) '默认
        BrataLio.frmGwConfig.cboGwConfig_2009.Items.Add(mstrSoftFace(684)) '较低
        ' There is no error handler here, so a failure goes to the caller's handler; otherwise the
        ' function returns True.
        Return True
    End Function


    ''' <summary>
    ''' 转换配置
    ''' </summary>
    ''' <param name="iArr">第几个配置</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfig_CodeToShow(ByVal iArr As Integer) As Boolean
        ' Raised here and lowered just before the return.
        ProgramOptMask_Inc()
        ' In the first layout, iArr 1 and 2 pick blocks at giEMBEDINFO_FIR_ADDR + 192 and + 224,
        ' which are 32 bytes apart, and each is passed to DatToShowInfo with 20; any other iArr
        ' changes nothing.
        If gstrMcuFlashVolumeSort = "STM32F072RBT6_128K_0" Then
            If iArr = 1 Then
                BrataLio.frmGwConfig.txtGwConfig_0.Text = DatToShowInfo(giEMBEDINFO_FIR_ADDR + 192, 20) '第一个配置
            End If
            If iArr = 2 Then
                BrataLio.frmGwConfig.txtGwConfig_1.Text = DatToShowInfo(giEMBEDINFO_FIR_ADDR + 224, 20) '第二个配置
            End If
        End If

        ' The second layout reads the same two buffer positions but shows them in the 1000-series
        ' text boxes.
        If gstrMcuFlashVolumeSort = "STM32F030R8T6_64K_0" Or gstrMcuFlashVolumeSort = "STM32F030C8T6_64K_0" Then
            If iArr = 1 Then
                BrataLio.frmGwConfig.txtGwConfig_1000.Text = DatToShowInfo(giEMBEDINFO_FIR_ADDR + 192, 20) '第一个配置
            End If
            If iArr = 2 Then
                BrataLio.frmGwConfig.txtGwConfig_1001.Text = DatToShowInfo(giEMBEDINFO_FIR_ADDR + 224, 20) '第二个配置
            End If
        End If

        ' The third layout has no text fields, so nothing is read for it.
        If gstrMcuFlashVolumeSort = "HR8P506_36K_0" Then
        End If
        ProgramOptMask_Dec()
        ' Returns True for every iArr and every layout.
        Return True
    End Function


    ''' <summary>
    ''' 配置转换
    ''' </summary>
    ''' <param name="strInfo">设置界面的信息</param>
    ''' <param name="iAddr">程序中对应该信息的地址</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfig_ShowToCode(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean
        ' Converts strInfo back into bytes at iAddr through ShowInfoToDat with 32 and 160, and the
        ' second layout makes the identical call.
        If gstrMcuFlashVolumeSort = "STM32F072RBT6_128K_0" Then
            ShowInfoToDat(strInfo, iAddr, 32, 160)
        End If

        If gstrMcuFlashVolumeSort = "STM32F030R8T6_64K_0" Or gstrMcuFlashVolumeSort = "STM32F030C8T6_64K_0" Then
            ShowInfoToDat(strInfo, iAddr, 32, 160)
        End If

        ' For the third layout the text is not stored, yet the function still returns True.
        If gstrMcuFlashVolumeSort = "HR8P506_36K_0" Then
        End If
        Return True
    End Function


    ''' <summary>
    ''' 写增益滤波器设置
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GwConfig_WrGainFilter() As Boolean
        ' Returns True without reading or writing gbytMcuFlash or the form.
        Return True
    End Function
End Module
