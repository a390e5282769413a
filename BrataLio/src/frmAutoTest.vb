' Turns auto-test settings edited on screen into bytes of the shared gbytMcuFlash image and into
' calls on save routines. The bytes sit at offsets counted from giAutoTest_ADDR_FIR_Config. Each
' control handler returns at once while giPcProgramOptMask is nonzero, then branches on the
' sender's Tag, so one handler serves a whole family of buttons, checkboxes or combo boxes.
' Per-item controls use the Tag blocks 0, 100 and 200, while Tags 270 to 272 copy one value into a
' whole block and bring tab 0, 1 or 2 to the front. Two timers share one tick handler: one delays
' a grid rebuild, the other shows elapsed adjustment time.
Partial Public Class frmAutoTest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls AutoTest_InitFace and then Gpib_InitCtlDeviceCode, in that order, and only afterwards
    ''' resets giAutoTest_AlreAdjustCnt.
    ''' </summary>
    Private Sub frmAutoTest_Load(sender As Object, e As EventArgs)

        AutoTest_InitFace()
        Gpib_InitCtlDeviceCode()

        ' Done after both init calls, so the counter is zero whatever those calls left in it.
        giAutoTest_AlreAdjustCnt = 0
    End Sub

    ''' <summary>
    ''' One handler for six buttons, dispatched on the button's Tag converted with CInt. Tags 0 to 6
    ''' each have a case. Any other number falls through the Select and does nothing. The two cases
    ''' that write flash bytes also trigger a save call for every item afterwards.
    ''' </summary>
    Private Sub btnAutoTest_Click(sender As Object, e As EventArgs) Handles btnAutoTest_1.Click, btnAutoTest_2.Click, btnAutoTest_3.Click, btnAutoTest_4.Click, btnAutoTest_5.Click, btnAutoTest_6.Click
        ' Like the checkbox and combo handlers below, this does nothing while giPcProgramOptMask
        ' is nonzero, so neither gbytMcuFlash nor any control is touched then.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, Button).Tag)
            Case 0
                AutoTest_AutoAdjustOp()
            Case 1
                ' Each Case block is its own scope in VB, so lint_F and lint_J can be declared
                ' again in later cases without clashing.
                Dim lint_F As Integer
                Dim lint_J As Integer
                ' Start of a nine-byte range 2224 past giAutoTest_ADDR_FIR_Config. The loop bound
                ' lint_F + 8 is inclusive, so with a base of 0 it writes indexes 2224 through
                ' 2232.
                lint_F = giAutoTest_ADDR_FIR_Config + 2224
                For lint_J = lint_F To lint_F + 8
                    ' &HFF sets all eight bits in each of the nine bytes. Case 2 writes &H0 to
                    ' exactly the same range.
                    gbytMcuFlash(lint_J) = &HFF
                Next
                ' lint_F is reused here as an item index. Each item from 0 to AUTO_TEST_ITEM_TOTAL
                ' - 1 goes to AutoTest_SaveConvOpt_SqlFreSelStatus, and the calls start only after
                ' all nine bytes are written.
                For lint_F = 0 To AUTO_TEST_ITEM_TOTAL - 1
                    AutoTest_SaveConvOpt_SqlFreSelStatus(lint_F)
                Next
            Case 2
                Dim lint_F As Integer
                Dim lint_J As Integer
                ' Same nine bytes as case 1, from offset 2224 to 2232 past the base, but cleared
                ' to zero instead of filled.
                lint_F = giAutoTest_ADDR_FIR_Config + 2224
                For lint_J = lint_F To lint_F + 8
                    gbytMcuFlash(lint_J) = &H0
                Next
                ' Same per-item save loop as case 1, run after the bytes are cleared.
                For lint_F = 0 To AUTO_TEST_ITEM_TOTAL - 1
                    AutoTest_SaveConvOpt_SqlFreSelStatus(lint_F)
                Next
            Case 3
                Dim lint_J As Integer
                ' Unchecks elements 0 to AUTO_TEST_ITEM_TOTAL - 1 of gchkAutoTest_Power. Setting
                ' Checked to False on a box that was checked raises CheckedChanged on that box,
                ' one event per box that actually changes.
                For lint_J = 0 To AUTO_TEST_ITEM_TOTAL - 1
                    gchkAutoTest_Power(lint_J).Checked = False
                Next
            Case 4
                Dim lint_J As Integer
                For lint_J = 0 To AUTO_TEST_ITEM_TOTAL - 1
                    ' Second block: element 100 + lint_J, so item 4 is element 104.
                    gchkAutoTest_Power(100 + lint_J).Checked = False
                Next
            Case 5
                Dim lint_J As Integer
                For lint_J = 0 To AUTO_TEST_ITEM_TOTAL - 1
                    ' Third block: elements 200 up to 200 + AUTO_TEST_ITEM_TOTAL - 1.
                    gchkAutoTest_Power(200 + lint_J).Checked = False
                Next
            Case 6
                AutoTest_ClrOpStatus()
        End Select
    End Sub

    ''' <summary>
    ''' Maps Tags 0 to 6 onto single bits of three configuration bytes, with each offset counted
    ''' from giAutoTest_ADDR_FIR_Config. Tags 0 and 1 are bits 0 and 1 of offset 2176. Tags 2, 3 and
    ''' 4 are bits 0, 1 and 2 of offset 2184. Tags 5 and 6 are bits 0 and 1 of offset 2185. Any
    ''' other Tag changes nothing.
    ''' </summary>
    Private Sub chkAutoTest_CheckedChanged(sender As Object, e As EventArgs)
        ' Same guard as the button handler: no bit is written while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0
                ' Checking sets the bit with Or, and unchecking clears it with And on the inverted
                ' mask, so the byte's other seven bits are kept. For example, with &H1 and &HFE, a
                ' byte of &H0C becomes &H0D when checked, and &H0D becomes &H0C when unchecked.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) Or &H1
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) And &HFE
                End If
            Case 1
                ' The &H2 / &HFD pair works on bit 1 only. A byte of &H05 becomes &H07 when
                ' checked and &H05 again when unchecked.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) Or &H2
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2176) And &HFD
                End If
            Case 2
                ' From Tag 2 onward, each change also calls AutoTest_InitTmrUpdateGrid after the
                ' byte is written. Tags 0 and 1 write their bit without that call.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) Or &H1
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) And &HFE
                End If
                AutoTest_InitTmrUpdateGrid()
            Case 3
                ' Bit 1 of offset 2184. It shares the byte with Tags 2 and 4, which the masks
                ' leave untouched.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) Or &H2
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) And &HFD
                End If
                AutoTest_InitTmrUpdateGrid()
            Case 4
                ' The &H4 / &HFB pair handles bit 2. For example, &H03 checked becomes &H07, so
                ' bits 0 and 1 held by Tags 2 and 3 are preserved.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) Or &H4
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2184) And &HFB
                End If
                AutoTest_InitTmrUpdateGrid()
            Case 5
                ' Offset 2185 is the byte right after 2184. Tags 5 and 6 use its bits 0 and 1 with
                ' the same Or / And pattern.
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) Or &H1
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) And &HFE
                End If
                AutoTest_InitTmrUpdateGrid()
            Case 6
                If CType(sender, CheckBox).Checked = True Then
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) Or &H2
                Else
                    gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2185) And &HFD
                End If
                AutoTest_InitTmrUpdateGrid()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the seventy chkAutoTest_Sql_Fre boxes. The Tag alone decides which item index is
    ''' saved, not the control's name.
    ''' </summary>
    Private Sub chkAutoTest_Sql_Fre_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoTest_Sql_Fre_0.CheckedChanged, chkAutoTest_Sql_Fre_1.CheckedChanged, chkAutoTest_Sql_Fre_2.CheckedChanged, chkAutoTest_Sql_Fre_3.CheckedChanged, chkAutoTest_Sql_Fre_4.CheckedChanged, chkAutoTest_Sql_Fre_5.CheckedChanged, chkAutoTest_Sql_Fre_6.CheckedChanged, chkAutoTest_Sql_Fre_7.CheckedChanged, chkAutoTest_Sql_Fre_8.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_9.CheckedChanged, chkAutoTest_Sql_Fre_10.CheckedChanged, chkAutoTest_Sql_Fre_11.CheckedChanged, chkAutoTest_Sql_Fre_12.CheckedChanged, chkAutoTest_Sql_Fre_13.CheckedChanged, chkAutoTest_Sql_Fre_14.CheckedChanged, chkAutoTest_Sql_Fre_15.CheckedChanged, chkAutoTest_Sql_Fre_16.CheckedChanged, chkAutoTest_Sql_Fre_17.CheckedChanged, chkAutoTest_Sql_Fre_18.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_19.CheckedChanged, chkAutoTest_Sql_Fre_20.CheckedChanged, chkAutoTest_Sql_Fre_21.CheckedChanged, chkAutoTest_Sql_Fre_22.CheckedChanged, chkAutoTest_Sql_Fre_23.CheckedChanged, chkAutoTest_Sql_Fre_24.CheckedChanged, chkAutoTest_Sql_Fre_25.CheckedChanged, chkAutoTest_Sql_Fre_26.CheckedChanged, chkAutoTest_Sql_Fre_27.CheckedChanged, chkAutoTest_Sql_Fre_28.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_29.CheckedChanged, chkAutoTest_Sql_Fre_30.CheckedChanged, chkAutoTest_Sql_Fre_31.CheckedChanged, chkAutoTest_Sql_Fre_32.CheckedChanged, chkAutoTest_Sql_Fre_33.CheckedChanged, chkAutoTest_Sql_Fre_34.CheckedChanged, chkAutoTest_Sql_Fre_35.CheckedChanged, chkAutoTest_Sql_Fre_36.CheckedChanged, chkAutoTest_Sql_Fre_37.CheckedChanged, chkAutoTest_Sql_Fre_38.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_39.CheckedChanged, chkAutoTest_Sql_Fre_40.CheckedChanged, chkAutoTest_Sql_Fre_41.CheckedChanged, chkAutoTest_Sql_Fre_42.CheckedChanged, chkAutoTest_Sql_Fre_43.CheckedChanged, chkAutoTest_Sql_Fre_44.CheckedChanged, chkAutoTest_Sql_Fre_45.CheckedChanged, chkAutoTest_Sql_Fre_46.CheckedChanged, chkAutoTest_Sql_Fre_47.CheckedChanged, chkAutoTest_Sql_Fre_48.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_49.CheckedChanged, chkAutoTest_Sql_Fre_50.CheckedChanged, chkAutoTest_Sql_Fre_51.CheckedChanged, chkAutoTest_Sql_Fre_52.CheckedChanged, chkAutoTest_Sql_Fre_53.CheckedChanged, chkAutoTest_Sql_Fre_54.CheckedChanged, chkAutoTest_Sql_Fre_55.CheckedChanged, chkAutoTest_Sql_Fre_56.CheckedChanged, chkAutoTest_Sql_Fre_57.CheckedChanged, chkAutoTest_Sql_Fre_58.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_59.CheckedChanged, chkAutoTest_Sql_Fre_60.CheckedChanged, chkAutoTest_Sql_Fre_61.CheckedChanged, chkAutoTest_Sql_Fre_62.CheckedChanged, chkAutoTest_Sql_Fre_63.CheckedChanged, chkAutoTest_Sql_Fre_64.CheckedChanged, chkAutoTest_Sql_Fre_65.CheckedChanged, chkAutoTest_Sql_Fre_66.CheckedChanged, chkAutoTest_Sql_Fre_67.CheckedChanged, chkAutoTest_Sql_Fre_68.CheckedChanged,
                                                              chkAutoTest_Sql_Fre_69.CheckedChanged
        ' Guard as above: while giPcProgramOptMask is nonzero, no save and no grid timer call
        ' happen.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, CheckBox).Tag)
            ' Tags 0 to 69 are passed to AutoTest_OptConvSave_SqlFreSelStatus, and only then is
            ' AutoTest_InitTmrUpdateGrid called. The empty Case Else ignores every other Tag.
            Case 0 To 69
                AutoTest_OptConvSave_SqlFreSelStatus(CInt(CType(sender, CheckBox).Tag))
                AutoTest_InitTmrUpdateGrid()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the per-item power checkboxes. The whole Tag is passed on unchanged, so the block
    ''' (0, 100 or 200) and the item within it travel together as one number.
    ''' </summary>
    Private Sub chkAutoTest_Power_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoTest_Power_5.CheckedChanged, chkAutoTest_Power_6.CheckedChanged, chkAutoTest_Power_7.CheckedChanged, chkAutoTest_Power_8.CheckedChanged, chkAutoTest_Power_9.CheckedChanged,
                                                              chkAutoTest_Power_10.CheckedChanged, chkAutoTest_Power_11.CheckedChanged, chkAutoTest_Power_12.CheckedChanged, chkAutoTest_Power_13.CheckedChanged, chkAutoTest_Power_14.CheckedChanged, chkAutoTest_Power_15.CheckedChanged, chkAutoTest_Power_16.CheckedChanged, chkAutoTest_Power_17.CheckedChanged, chkAutoTest_Power_18.CheckedChanged, chkAutoTest_Power_19.CheckedChanged,
                                                              chkAutoTest_Power_20.CheckedChanged, chkAutoTest_Power_21.CheckedChanged, chkAutoTest_Power_22.CheckedChanged, chkAutoTest_Power_23.CheckedChanged, chkAutoTest_Power_24.CheckedChanged, chkAutoTest_Power_25.CheckedChanged, chkAutoTest_Power_26.CheckedChanged, chkAutoTest_Power_27.CheckedChanged, chkAutoTest_Power_28.CheckedChanged, chkAutoTest_Power_29.CheckedChanged,
                                                              chkAutoTest_Power_30.CheckedChanged, chkAutoTest_Power_31.CheckedChanged, chkAutoTest_Power_32.CheckedChanged, chkAutoTest_Power_33.CheckedChanged, chkAutoTest_Power_34.CheckedChanged, chkAutoTest_Power_35.CheckedChanged, chkAutoTest_Power_36.CheckedChanged, chkAutoTest_Power_37.CheckedChanged, chkAutoTest_Power_38.CheckedChanged, chkAutoTest_Power_39.CheckedChanged,
                                                              chkAutoTest_Power_40.CheckedChanged, chkAutoTest_Power_41.CheckedChanged, chkAutoTest_Power_42.CheckedChanged, chkAutoTest_Power_43.CheckedChanged, chkAutoTest_Power_44.CheckedChanged, chkAutoTest_Power_45.CheckedChanged, chkAutoTest_Power_46.CheckedChanged, chkAutoTest_Power_47.CheckedChanged, chkAutoTest_Power_48.CheckedChanged, chkAutoTest_Power_49.CheckedChanged,
                                                              chkAutoTest_Power_50.CheckedChanged, chkAutoTest_Power_51.CheckedChanged, chkAutoTest_Power_52.CheckedChanged, chkAutoTest_Power_53.CheckedChanged, chkAutoTest_Power_54.CheckedChanged, chkAutoTest_Power_55.CheckedChanged, chkAutoTest_Power_56.CheckedChanged, chkAutoTest_Power_57.CheckedChanged, chkAutoTest_Power_58.CheckedChanged, chkAutoTest_Power_59.CheckedChanged,
                                                              chkAutoTest_Power_60.CheckedChanged, chkAutoTest_Power_61.CheckedChanged, chkAutoTest_Power_62.CheckedChanged, chkAutoTest_Power_63.CheckedChanged, chkAutoTest_Power_64.CheckedChanged, chkAutoTest_Power_65.CheckedChanged, chkAutoTest_Power_66.CheckedChanged, chkAutoTest_Power_67.CheckedChanged, chkAutoTest_Power_68.CheckedChanged, chkAutoTest_Power_69.CheckedChanged,
                                                              chkAutoTest_Power_100.CheckedChanged, chkAutoTest_Power_101.CheckedChanged, chkAutoTest_Power_102.CheckedChanged, chkAutoTest_Power_103.CheckedChanged, chkAutoTest_Power_104.CheckedChanged, chkAutoTest_Power_105.CheckedChanged, chkAutoTest_Power_106.CheckedChanged, chkAutoTest_Power_107.CheckedChanged, chkAutoTest_Power_108.CheckedChanged, chkAutoTest_Power_109.CheckedChanged,
                                                              chkAutoTest_Power_110.CheckedChanged, chkAutoTest_Power_111.CheckedChanged, chkAutoTest_Power_112.CheckedChanged, chkAutoTest_Power_113.CheckedChanged, chkAutoTest_Power_114.CheckedChanged, chkAutoTest_Power_115.CheckedChanged, chkAutoTest_Power_116.CheckedChanged, chkAutoTest_Power_117.CheckedChanged, chkAutoTest_Power_118.CheckedChanged, chkAutoTest_Power_119.CheckedChanged,
                                                              chkAutoTest_Power_120.CheckedChanged, chkAutoTest_Power_121.CheckedChanged, chkAutoTest_Power_122.CheckedChanged, chkAutoTest_Power_123.CheckedChanged, chkAutoTest_Power_124.CheckedChanged, chkAutoTest_Power_125.CheckedChanged, chkAutoTest_Power_126.CheckedChanged, chkAutoTest_Power_127.CheckedChanged, chkAutoTest_Power_128.CheckedChanged, chkAutoTest_Power_129.CheckedChanged,
                                                              chkAutoTest_Power_130.CheckedChanged, chkAutoTest_Power_131.CheckedChanged, chkAutoTest_Power_132.CheckedChanged, chkAutoTest_Power_133.CheckedChanged, chkAutoTest_Power_134.CheckedChanged, chkAutoTest_Power_135.CheckedChanged, chkAutoTest_Power_136.CheckedChanged, chkAutoTest_Power_137.CheckedChanged, chkAutoTest_Power_138.CheckedChanged, chkAutoTest_Power_139.CheckedChanged,
                                                              chkAutoTest_Power_140.CheckedChanged, chkAutoTest_Power_141.CheckedChanged, chkAutoTest_Power_142.CheckedChanged, chkAutoTest_Power_143.CheckedChanged, chkAutoTest_Power_144.CheckedChanged, chkAutoTest_Power_145.CheckedChanged, chkAutoTest_Power_146.CheckedChanged, chkAutoTest_Power_147.CheckedChanged, chkAutoTest_Power_148.CheckedChanged, chkAutoTest_Power_149.CheckedChanged,
                                                              chkAutoTest_Power_150.CheckedChanged, chkAutoTest_Power_151.CheckedChanged, chkAutoTest_Power_152.CheckedChanged, chkAutoTest_Power_153.CheckedChanged, chkAutoTest_Power_154.CheckedChanged, chkAutoTest_Power_155.CheckedChanged, chkAutoTest_Power_156.CheckedChanged, chkAutoTest_Power_157.CheckedChanged, chkAutoTest_Power_158.CheckedChanged, chkAutoTest_Power_159.CheckedChanged,
                                                              chkAutoTest_Power_160.CheckedChanged, chkAutoTest_Power_161.CheckedChanged, chkAutoTest_Power_162.CheckedChanged, chkAutoTest_Power_163.CheckedChanged, chkAutoTest_Power_164.CheckedChanged, chkAutoTest_Power_165.CheckedChanged, chkAutoTest_Power_166.CheckedChanged, chkAutoTest_Power_167.CheckedChanged, chkAutoTest_Power_168.CheckedChanged, chkAutoTest_Power_169.CheckedChanged,
                                                              chkAutoTest_Power_200.CheckedChanged, chkAutoTest_Power_201.CheckedChanged, chkAutoTest_Power_202.CheckedChanged, chkAutoTest_Power_203.CheckedChanged, chkAutoTest_Power_204.CheckedChanged, chkAutoTest_Power_205.CheckedChanged, chkAutoTest_Power_206.CheckedChanged, chkAutoTest_Power_207.CheckedChanged, chkAutoTest_Power_208.CheckedChanged, chkAutoTest_Power_209.CheckedChanged,
                                                              chkAutoTest_Power_210.CheckedChanged, chkAutoTest_Power_211.CheckedChanged, chkAutoTest_Power_212.CheckedChanged, chkAutoTest_Power_213.CheckedChanged, chkAutoTest_Power_214.CheckedChanged, chkAutoTest_Power_215.CheckedChanged, chkAutoTest_Power_216.CheckedChanged, chkAutoTest_Power_217.CheckedChanged, chkAutoTest_Power_218.CheckedChanged, chkAutoTest_Power_219.CheckedChanged,
                                                              chkAutoTest_Power_220.CheckedChanged, chkAutoTest_Power_221.CheckedChanged, chkAutoTest_Power_222.CheckedChanged, chkAutoTest_Power_223.CheckedChanged, chkAutoTest_Power_224.CheckedChanged, chkAutoTest_Power_225.CheckedChanged, chkAutoTest_Power_226.CheckedChanged, chkAutoTest_Power_227.CheckedChanged, chkAutoTest_Power_228.CheckedChanged, chkAutoTest_Power_229.CheckedChanged,
                                                              chkAutoTest_Power_230.CheckedChanged, chkAutoTest_Power_231.CheckedChanged, chkAutoTest_Power_232.CheckedChanged, chkAutoTest_Power_233.CheckedChanged, chkAutoTest_Power_234.CheckedChanged, chkAutoTest_Power_235.CheckedChanged, chkAutoTest_Power_236.CheckedChanged, chkAutoTest_Power_237.CheckedChanged, chkAutoTest_Power_238.CheckedChanged, chkAutoTest_Power_239.CheckedChanged,
                                                              chkAutoTest_Power_240.CheckedChanged, chkAutoTest_Power_241.CheckedChanged, chkAutoTest_Power_242.CheckedChanged, chkAutoTest_Power_243.CheckedChanged, chkAutoTest_Power_244.CheckedChanged, chkAutoTest_Power_245.CheckedChanged, chkAutoTest_Power_246.CheckedChanged, chkAutoTest_Power_247.CheckedChanged, chkAutoTest_Power_248.CheckedChanged, chkAutoTest_Power_249.CheckedChanged,
                                                              chkAutoTest_Power_250.CheckedChanged, chkAutoTest_Power_251.CheckedChanged, chkAutoTest_Power_252.CheckedChanged, chkAutoTest_Power_253.CheckedChanged, chkAutoTest_Power_254.CheckedChanged, chkAutoTest_Power_255.CheckedChanged, chkAutoTest_Power_256.CheckedChanged, chkAutoTest_Power_257.CheckedChanged, chkAutoTest_Power_258.CheckedChanged, chkAutoTest_Power_259.CheckedChanged,
                                                              chkAutoTest_Power_260.CheckedChanged, chkAutoTest_Power_261.CheckedChanged, chkAutoTest_Power_262.CheckedChanged, chkAutoTest_Power_263.CheckedChanged, chkAutoTest_Power_264.CheckedChanged, chkAutoTest_Power_265.CheckedChanged, chkAutoTest_Power_266.CheckedChanged, chkAutoTest_Power_267.CheckedChanged, chkAutoTest_Power_268.CheckedChanged, chkAutoTest_Power_269.CheckedChanged
        ' Guard as above: nothing is saved while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, CheckBox).Tag)
            ' The range 0 to 269 spans the three blocks that gchkAutoTest_Power is indexed with in
            ' the button handler. Tags in the gaps, such as 70 to 99, also pass this test. The
            ' save runs before AutoTest_InitTmrUpdateGrid.
            Case 0 To 269
                AutoTest_OptConvSave_PwrFreSelStatus(CInt(CType(sender, CheckBox).Tag))
                AutoTest_InitTmrUpdateGrid()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Serves the power-minimum combos on TextChanged, so it runs on every text edit, not only on a
    ''' list pick. It also serves the Sql_Narrow and Sql_Wide combos on SelectedIndexChanged. The
    ''' Tag ranges 0 to 272, 1000 to 1002 and 1010 to 1012 are handled, and every other Tag is
    ''' ignored.
    ''' </summary>
    Private Sub cboAutoTest_Power_Min_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAutoTest_Power_Min_5.TextChanged, cboAutoTest_Power_Min_6.TextChanged, cboAutoTest_Power_Min_7.TextChanged, cboAutoTest_Power_Min_8.TextChanged, cboAutoTest_Power_Min_9.TextChanged,
                                                                        cboAutoTest_Power_Min_10.TextChanged, cboAutoTest_Power_Min_11.TextChanged, cboAutoTest_Power_Min_12.TextChanged, cboAutoTest_Power_Min_13.TextChanged, cboAutoTest_Power_Min_14.TextChanged, cboAutoTest_Power_Min_15.TextChanged, cboAutoTest_Power_Min_16.TextChanged, cboAutoTest_Power_Min_17.TextChanged, cboAutoTest_Power_Min_18.TextChanged, cboAutoTest_Power_Min_19.TextChanged,
                                                                        cboAutoTest_Power_Min_20.TextChanged, cboAutoTest_Power_Min_21.TextChanged, cboAutoTest_Power_Min_22.TextChanged, cboAutoTest_Power_Min_23.TextChanged, cboAutoTest_Power_Min_24.TextChanged, cboAutoTest_Power_Min_25.TextChanged, cboAutoTest_Power_Min_26.TextChanged, cboAutoTest_Power_Min_27.TextChanged, cboAutoTest_Power_Min_28.TextChanged, cboAutoTest_Power_Min_29.TextChanged,
                                                                        cboAutoTest_Power_Min_30.TextChanged, cboAutoTest_Power_Min_31.TextChanged, cboAutoTest_Power_Min_32.TextChanged, cboAutoTest_Power_Min_33.TextChanged, cboAutoTest_Power_Min_34.TextChanged, cboAutoTest_Power_Min_35.TextChanged, cboAutoTest_Power_Min_36.TextChanged, cboAutoTest_Power_Min_37.TextChanged, cboAutoTest_Power_Min_38.TextChanged, cboAutoTest_Power_Min_39.TextChanged,
                                                                        cboAutoTest_Power_Min_40.TextChanged, cboAutoTest_Power_Min_41.TextChanged, cboAutoTest_Power_Min_42.TextChanged, cboAutoTest_Power_Min_43.TextChanged, cboAutoTest_Power_Min_44.TextChanged, cboAutoTest_Power_Min_45.TextChanged, cboAutoTest_Power_Min_46.TextChanged, cboAutoTest_Power_Min_47.TextChanged, cboAutoTest_Power_Min_48.TextChanged, cboAutoTest_Power_Min_49.TextChanged,
                                                                        cboAutoTest_Power_Min_50.TextChanged, cboAutoTest_Power_Min_51.TextChanged, cboAutoTest_Power_Min_52.TextChanged, cboAutoTest_Power_Min_53.TextChanged, cboAutoTest_Power_Min_54.TextChanged, cboAutoTest_Power_Min_55.TextChanged, cboAutoTest_Power_Min_56.TextChanged, cboAutoTest_Power_Min_57.TextChanged, cboAutoTest_Power_Min_58.TextChanged, cboAutoTest_Power_Min_59.TextChanged,
                                                                        cboAutoTest_Power_Min_60.TextChanged, cboAutoTest_Power_Min_61.TextChanged, cboAutoTest_Power_Min_62.TextChanged, cboAutoTest_Power_Min_63.TextChanged, cboAutoTest_Power_Min_64.TextChanged, cboAutoTest_Power_Min_65.TextChanged, cboAutoTest_Power_Min_66.TextChanged, cboAutoTest_Power_Min_67.TextChanged, cboAutoTest_Power_Min_68.TextChanged, cboAutoTest_Power_Min_69.TextChanged,
                                                                        cboAutoTest_Power_Min_100.TextChanged, cboAutoTest_Power_Min_101.TextChanged, cboAutoTest_Power_Min_102.TextChanged, cboAutoTest_Power_Min_103.TextChanged, cboAutoTest_Power_Min_104.TextChanged, cboAutoTest_Power_Min_105.TextChanged, cboAutoTest_Power_Min_106.TextChanged, cboAutoTest_Power_Min_107.TextChanged, cboAutoTest_Power_Min_108.TextChanged, cboAutoTest_Power_Min_109.TextChanged,
                                                                        cboAutoTest_Power_Min_110.TextChanged, cboAutoTest_Power_Min_111.TextChanged, cboAutoTest_Power_Min_112.TextChanged, cboAutoTest_Power_Min_113.TextChanged, cboAutoTest_Power_Min_114.TextChanged, cboAutoTest_Power_Min_115.TextChanged, cboAutoTest_Power_Min_116.TextChanged, cboAutoTest_Power_Min_117.TextChanged, cboAutoTest_Power_Min_118.TextChanged, cboAutoTest_Power_Min_119.TextChanged,
                                                                        cboAutoTest_Power_Min_120.TextChanged, cboAutoTest_Power_Min_121.TextChanged, cboAutoTest_Power_Min_122.TextChanged, cboAutoTest_Power_Min_123.TextChanged, cboAutoTest_Power_Min_124.TextChanged, cboAutoTest_Power_Min_125.TextChanged, cboAutoTest_Power_Min_126.TextChanged, cboAutoTest_Power_Min_127.TextChanged, cboAutoTest_Power_Min_128.TextChanged, cboAutoTest_Power_Min_129.TextChanged,
                                                                        cboAutoTest_Power_Min_130.TextChanged, cboAutoTest_Power_Min_131.TextChanged, cboAutoTest_Power_Min_132.TextChanged, cboAutoTest_Power_Min_133.TextChanged, cboAutoTest_Power_Min_134.TextChanged, cboAutoTest_Power_Min_135.TextChanged, cboAutoTest_Power_Min_136.TextChanged, cboAutoTest_Power_Min_137.TextChanged, cboAutoTest_Power_Min_138.TextChanged, cboAutoTest_Power_Min_139.TextChanged,
                                                                        cboAutoTest_Power_Min_140.TextChanged, cboAutoTest_Power_Min_141.TextChanged, cboAutoTest_Power_Min_142.TextChanged, cboAutoTest_Power_Min_143.TextChanged, cboAutoTest_Power_Min_144.TextChanged, cboAutoTest_Power_Min_145.TextChanged, cboAutoTest_Power_Min_146.TextChanged, cboAutoTest_Power_Min_147.TextChanged, cboAutoTest_Power_Min_148.TextChanged, cboAutoTest_Power_Min_149.TextChanged,
                                                                        cboAutoTest_Power_Min_150.TextChanged, cboAutoTest_Power_Min_151.TextChanged, cboAutoTest_Power_Min_152.TextChanged, cboAutoTest_Power_Min_153.TextChanged, cboAutoTest_Power_Min_154.TextChanged, cboAutoTest_Power_Min_155.TextChanged, cboAutoTest_Power_Min_156.TextChanged, cboAutoTest_Power_Min_157.TextChanged, cboAutoTest_Power_Min_158.TextChanged, cboAutoTest_Power_Min_159.TextChanged,
                                                                        cboAutoTest_Power_Min_160.TextChanged, cboAutoTest_Power_Min_161.TextChanged, cboAutoTest_Power_Min_162.TextChanged, cboAutoTest_Power_Min_163.TextChanged, cboAutoTest_Power_Min_164.TextChanged, cboAutoTest_Power_Min_165.TextChanged, cboAutoTest_Power_Min_166.TextChanged, cboAutoTest_Power_Min_167.TextChanged, cboAutoTest_Power_Min_168.TextChanged, cboAutoTest_Power_Min_169.TextChanged,
                                                                        cboAutoTest_Power_Min_200.TextChanged, cboAutoTest_Power_Min_201.TextChanged, cboAutoTest_Power_Min_202.TextChanged, cboAutoTest_Power_Min_203.TextChanged, cboAutoTest_Power_Min_204.TextChanged, cboAutoTest_Power_Min_205.TextChanged, cboAutoTest_Power_Min_206.TextChanged, cboAutoTest_Power_Min_207.TextChanged, cboAutoTest_Power_Min_208.TextChanged, cboAutoTest_Power_Min_209.TextChanged,
                                                                        cboAutoTest_Power_Min_210.TextChanged, cboAutoTest_Power_Min_211.TextChanged, cboAutoTest_Power_Min_212.TextChanged, cboAutoTest_Power_Min_213.TextChanged, cboAutoTest_Power_Min_214.TextChanged, cboAutoTest_Power_Min_215.TextChanged, cboAutoTest_Power_Min_216.TextChanged, cboAutoTest_Power_Min_217.TextChanged, cboAutoTest_Power_Min_218.TextChanged, cboAutoTest_Power_Min_219.TextChanged,
                                                                        cboAutoTest_Power_Min_220.TextChanged, cboAutoTest_Power_Min_221.TextChanged, cboAutoTest_Power_Min_222.TextChanged, cboAutoTest_Power_Min_223.TextChanged, cboAutoTest_Power_Min_224.TextChanged, cboAutoTest_Power_Min_225.TextChanged, cboAutoTest_Power_Min_226.TextChanged, cboAutoTest_Power_Min_227.TextChanged, cboAutoTest_Power_Min_228.TextChanged, cboAutoTest_Power_Min_229.TextChanged,
                                                                        cboAutoTest_Power_Min_230.TextChanged, cboAutoTest_Power_Min_231.TextChanged, cboAutoTest_Power_Min_232.TextChanged, cboAutoTest_Power_Min_233.TextChanged, cboAutoTest_Power_Min_234.TextChanged, cboAutoTest_Power_Min_235.TextChanged, cboAutoTest_Power_Min_236.TextChanged, cboAutoTest_Power_Min_237.TextChanged, cboAutoTest_Power_Min_238.TextChanged, cboAutoTest_Power_Min_239.TextChanged,
                                                                        cboAutoTest_Power_Min_240.TextChanged, cboAutoTest_Power_Min_241.TextChanged, cboAutoTest_Power_Min_242.TextChanged, cboAutoTest_Power_Min_243.TextChanged, cboAutoTest_Power_Min_244.TextChanged, cboAutoTest_Power_Min_245.TextChanged, cboAutoTest_Power_Min_246.TextChanged, cboAutoTest_Power_Min_247.TextChanged, cboAutoTest_Power_Min_248.TextChanged, cboAutoTest_Power_Min_249.TextChanged,
                                                                        cboAutoTest_Power_Min_250.TextChanged, cboAutoTest_Power_Min_251.TextChanged, cboAutoTest_Power_Min_252.TextChanged, cboAutoTest_Power_Min_253.TextChanged, cboAutoTest_Power_Min_254.TextChanged, cboAutoTest_Power_Min_255.TextChanged, cboAutoTest_Power_Min_256.TextChanged, cboAutoTest_Power_Min_257.TextChanged, cboAutoTest_Power_Min_258.TextChanged, cboAutoTest_Power_Min_259.TextChanged,
                                                                        cboAutoTest_Power_Min_260.TextChanged, cboAutoTest_Power_Min_261.TextChanged, cboAutoTest_Power_Min_262.TextChanged, cboAutoTest_Power_Min_263.TextChanged, cboAutoTest_Power_Min_264.TextChanged, cboAutoTest_Power_Min_265.TextChanged, cboAutoTest_Power_Min_266.TextChanged, cboAutoTest_Power_Min_267.TextChanged, cboAutoTest_Power_Min_268.TextChanged, cboAutoTest_Power_Min_269.TextChanged,
                                                                        cboAutoTest_Sql_Narrow_0.SelectedIndexChanged, cboAutoTest_Sql_Narrow_1.SelectedIndexChanged, cboAutoTest_Sql_Narrow_2.SelectedIndexChanged, cboAutoTest_Sql_Wide_0.SelectedIndexChanged, cboAutoTest_Sql_Wide_1.SelectedIndexChanged, cboAutoTest_Sql_Wide_2.SelectedIndexChanged
        ' Guard as above: while giPcProgramOptMask is nonzero, no save, no copy and no flash byte
        ' write happen.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim lint_ItemIndex As Integer
        Dim lint_J As Integer
        Select Case CInt(CType(sender, ComboBox).Tag)
            ' Every Tag from 0 to 272 is saved through AutoTest_OptConvSave_PwrRangeMin first.
            ' Only Tags 270 to 272 go on to copy their text into a whole block.
            Case 0 To 272
                AutoTest_OptConvSave_PwrRangeMin(CInt(CType(sender, ComboBox).Tag))
                ' Worked case: Tag 271 gives (271 - 270) * 100 = 100, so elements 100 to 100 +
                ' AUTO_TEST_ITEM_TOTAL - 1 of gcboAutoTest_Power_Min get this text. Tag 270 fills
                ' from element 0 and Tag 272 from element 200.
                If CInt(CType(sender, ComboBox).Tag) = 270 Or CInt(CType(sender, ComboBox).Tag) = 271 Or CInt(CType(sender, ComboBox).Tag) = 272 Then
                    lint_ItemIndex = CInt(CType(sender, ComboBox).Tag)
                    For lint_J = 0 To AUTO_TEST_ITEM_TOTAL - 1
                        ' Setting Text raises TextChanged on each target box whose text actually
                        ' differs, so any handler wired to those boxes runs during this loop, one
                        ' box at a time.
                        gcboAutoTest_Power_Min((lint_ItemIndex - 270) * 100 + lint_J).Text = CType(sender, ComboBox).Text
                    Next
                    ' After the copy, the tab page matching the block is selected: Tag 270 selects
                    ' page 0, Tag 271 page 1 and Tag 272 page 2.
                    If CInt(CType(sender, ComboBox).Tag) = 270 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(0)
                    End If
                    If CInt(CType(sender, ComboBox).Tag) = 271 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(1)
                    End If
                    If CInt(CType(sender, ComboBox).Tag) = 272 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(2)
                    End If
                End If
            ' Tags 1000 to 1002 store the selected index as one byte at offsets 2234 to 2236. For
            ' example, Tag 1001 gives 2234 + 1001 - 1000 = 2235.
            Case 1000 To 1002
                gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2234 + CInt(CType(sender, ComboBox).Tag) - 1000) = CType(sender, ComboBox).SelectedIndex
            ' Tags 1010 to 1012 land three bytes further on, at offsets 2237 to 2239. For example,
            ' Tag 1012 gives 2234 + 1012 - 1010 + 3 = 2239, so the two groups fill six consecutive
            ' bytes without overlapping.
            Case 1010 To 1012
                gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 2234 + CInt(CType(sender, ComboBox).Tag) - 1010 + 3) = CType(sender, ComboBox).SelectedIndex
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the minimum handler for the power-maximum combos. It uses the same guard, the same 0
    ''' to 272 dispatch and the same block copy for Tags 270 to 272, but goes through
    ''' AutoTest_OptConvSave_PwrRangeMax and gcboAutoTest_Power_Max, and it has no byte-writing
    ''' cases.
    ''' </summary>
    Private Sub cboAutoTest_Power_Max_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAutoTest_Power_Max_5.TextChanged, cboAutoTest_Power_Max_6.TextChanged, cboAutoTest_Power_Max_7.TextChanged, cboAutoTest_Power_Max_8.TextChanged, cboAutoTest_Power_Max_9.TextChanged, 
                                                                        cboAutoTest_Power_Max_11.TextChanged, cboAutoTest_Power_Max_12.TextChanged, cboAutoTest_Power_Max_13.TextChanged, cboAutoTest_Power_Max_14.TextChanged, cboAutoTest_Power_Max_15.TextChanged, cboAutoTest_Power_Max_16.TextChanged, cboAutoTest_Power_Max_17.TextChanged, cboAutoTest_Power_Max_18.TextChanged, cboAutoTest_Power_Max_19.TextChanged, 
                                                                        cboAutoTest_Power_Max_20.TextChanged, cboAutoTest_Power_Max_21.TextChanged, cboAutoTest_Power_Max_22.TextChanged, cboAutoTest_Power_Max_23.TextChanged, cboAutoTest_Power_Max_24.TextChanged, cboAutoTest_Power_Max_25.TextChanged, cboAutoTest_Power_Max_26.TextChanged, cboAutoTest_Power_Max_27.TextChanged, cboAutoTest_Power_Max_28.TextChanged, cboAutoTest_Power_Max_29.TextChanged, 
                                                                        cboAutoTest_Power_Max_30.TextChanged, cboAutoTest_Power_Max_31.TextChanged, cboAutoTest_Power_Max_32.TextChanged, cboAutoTest_Power_Max_33.TextChanged, cboAutoTest_Power_Max_34.TextChanged, cboAutoTest_Power_Max_35.TextChanged, cboAutoTest_Power_Max_36.TextChanged, cboAutoTest_Power_Max_37.TextChanged, cboAutoTest_Power_Max_38.TextChanged, cboAutoTest_Power_Max_39.TextChanged, 
                                                                        cboAutoTest_Power_Max_40.TextChanged, cboAutoTest_Power_Max_41.TextChanged, cboAutoTest_Power_Max_42.TextChanged, cboAutoTest_Power_Max_43.TextChanged, cboAutoTest_Power_Max_44.TextChanged, cboAutoTest_Power_Max_45.TextChanged, cboAutoTest_Power_Max_46.TextChanged, cboAutoTest_Power_Max_47.TextChanged, cboAutoTest_Power_Max_48.TextChanged, cboAutoTest_Power_Max_49.TextChanged, 
                                                                        cboAutoTest_Power_Max_50.TextChanged, cboAutoTest_Power_Max_51.TextChanged, cboAutoTest_Power_Max_52.TextChanged, cboAutoTest_Power_Max_53.TextChanged, cboAutoTest_Power_Max_54.TextChanged, cboAutoTest_Power_Max_55.TextChanged, cboAutoTest_Power_Max_56.TextChanged, cboAutoTest_Power_Max_57.TextChanged, cboAutoTest_Power_Max_58.TextChanged, cboAutoTest_Power_Max_59.TextChanged, 
                                                                        cboAutoTest_Power_Max_60.TextChanged, cboAutoTest_Power_Max_61.TextChanged, cboAutoTest_Power_Max_62.TextChanged, cboAutoTest_Power_Max_63.TextChanged, cboAutoTest_Power_Max_64.TextChanged, cboAutoTest_Power_Max_65.TextChanged, cboAutoTest_Power_Max_66.TextChanged, cboAutoTest_Power_Max_67.TextChanged, cboAutoTest_Power_Max_68.TextChanged, cboAutoTest_Power_Max_69.TextChanged, 
                                                                        cboAutoTest_Power_Max_100.TextChanged, cboAutoTest_Power_Max_101.TextChanged, cboAutoTest_Power_Max_102.TextChanged, cboAutoTest_Power_Max_103.TextChanged, cboAutoTest_Power_Max_104.TextChanged, cboAutoTest_Power_Max_105.TextChanged, cboAutoTest_Power_Max_106.TextChanged, cboAutoTest_Power_Max_107.TextChanged, cboAutoTest_Power_Max_108.TextChanged, cboAutoTest_Power_Max_109.TextChanged, 
                                                                        cboAutoTest_Power_Max_110.TextChanged, cboAutoTest_Power_Max_111.TextChanged, cboAutoTest_Power_Max_112.TextChanged, cboAutoTest_Power_Max_113.TextChanged, cboAutoTest_Power_Max_114.TextChanged, cboAutoTest_Power_Max_115.TextChanged, cboAutoTest_Power_Max_116.TextChanged, cboAutoTest_Power_Max_117.TextChanged, cboAutoTest_Power_Max_118.TextChanged, cboAutoTest_Power_Max_119.TextChanged, 
                                                                        cboAutoTest_Power_Max_120.TextChanged, cboAutoTest_Power_Max_121.TextChanged, cboAutoTest_Power_Max_122.TextChanged, cboAutoTest_Power_Max_123.TextChanged, cboAutoTest_Power_Max_124.TextChanged, cboAutoTest_Power_Max_125.TextChanged, cboAutoTest_Power_Max_126.TextChanged, cboAutoTest_Power_Max_127.TextChanged, cboAutoTest_Power_Max_128.TextChanged, cboAutoTest_Power_Max_129.TextChanged, 
                                                                        cboAutoTest_Power_Max_130.TextChanged, cboAutoTest_Power_Max_131.TextChanged, cboAutoTest_Power_Max_132.TextChanged, cboAutoTest_Power_Max_133.TextChanged, cboAutoTest_Power_Max_134.TextChanged, cboAutoTest_Power_Max_135.TextChanged, cboAutoTest_Power_Max_136.TextChanged, cboAutoTest_Power_Max_137.TextChanged, cboAutoTest_Power_Max_138.TextChanged, cboAutoTest_Power_Max_139.TextChanged, 
                                                                        cboAutoTest_Power_Max_140.TextChanged, cboAutoTest_Power_Max_141.TextChanged, cboAutoTest_Power_Max_142.TextChanged, cboAutoTest_Power_Max_143.TextChanged, cboAutoTest_Power_Max_144.TextChanged, cboAutoTest_Power_Max_145.TextChanged, cboAutoTest_Power_Max_146.TextChanged, cboAutoTest_Power_Max_147.TextChanged, cboAutoTest_Power_Max_148.TextChanged, cboAutoTest_Power_Max_149.TextChanged, 
                                                                        cboAutoTest_Power_Max_150.TextChanged, cboAutoTest_Power_Max_151.TextChanged, cboAutoTest_Power_Max_152.TextChanged, cboAutoTest_Power_Max_153.TextChanged, cboAutoTest_Power_Max_154.TextChanged, cboAutoTest_Power_Max_155.TextChanged, cboAutoTest_Power_Max_156.TextChanged, cboAutoTest_Power_Max_157.TextChanged, cboAutoTest_Power_Max_158.TextChanged, cboAutoTest_Power_Max_159.TextChanged, 
                                                                        cboAutoTest_Power_Max_160.TextChanged, cboAutoTest_Power_Max_161.TextChanged, cboAutoTest_Power_Max_162.TextChanged, cboAutoTest_Power_Max_163.TextChanged, cboAutoTest_Power_Max_164.TextChanged, cboAutoTest_Power_Max_165.TextChanged, cboAutoTest_Power_Max_166.TextChanged, cboAutoTest_Power_Max_167.TextChanged, cboAutoTest_Power_Max_168.TextChanged, cboAutoTest_Power_Max_169.TextChanged,
                                                                        cboAutoTest_Power_Max_200.TextChanged, cboAutoTest_Power_Max_201.TextChanged, cboAutoTest_Power_Max_202.TextChanged, cboAutoTest_Power_Max_203.TextChanged, cboAutoTest_Power_Max_204.TextChanged, cboAutoTest_Power_Max_205.TextChanged, cboAutoTest_Power_Max_206.TextChanged, cboAutoTest_Power_Max_207.TextChanged, cboAutoTest_Power_Max_208.TextChanged, cboAutoTest_Power_Max_209.TextChanged,
                                                                        cboAutoTest_Power_Max_210.TextChanged, cboAutoTest_Power_Max_211.TextChanged, cboAutoTest_Power_Max_212.TextChanged, cboAutoTest_Power_Max_213.TextChanged, cboAutoTest_Power_Max_214.TextChanged, cboAutoTest_Power_Max_215.TextChanged, cboAutoTest_Power_Max_216.TextChanged, cboAutoTest_Power_Max_217.TextChanged, cboAutoTest_Power_Max_218.TextChanged, cboAutoTest_Power_Max_219.TextChanged,
                                                                        cboAutoTest_Power_Max_220.TextChanged, cboAutoTest_Power_Max_221.TextChanged, cboAutoTest_Power_Max_222.TextChanged, cboAutoTest_Power_Max_223.TextChanged, cboAutoTest_Power_Max_224.TextChanged, cboAutoTest_Power_Max_225.TextChanged, cboAutoTest_Power_Max_226.TextChanged, cboAutoTest_Power_Max_227.TextChanged, cboAutoTest_Power_Max_228.TextChanged, cboAutoTest_Power_Max_229.TextChanged,
                                                                        cboAutoTest_Power_Max_230.TextChanged, cboAutoTest_Power_Max_231.TextChanged, cboAutoTest_Power_Max_232.TextChanged, cboAutoTest_Power_Max_233.TextChanged, cboAutoTest_Power_Max_234.TextChanged, cboAutoTest_Power_Max_235.TextChanged, cboAutoTest_Power_Max_236.TextChanged, cboAutoTest_Power_Max_237.TextChanged, cboAutoTest_Power_Max_238.TextChanged, cboAutoTest_Power_Max_239.TextChanged,
                                                                        cboAutoTest_Power_Max_240.TextChanged, cboAutoTest_Power_Max_241.TextChanged, cboAutoTest_Power_Max_242.TextChanged, cboAutoTest_Power_Max_243.TextChanged, cboAutoTest_Power_Max_244.TextChanged, cboAutoTest_Power_Max_245.TextChanged, cboAutoTest_Power_Max_246.TextChanged, cboAutoTest_Power_Max_247.TextChanged, cboAutoTest_Power_Max_248.TextChanged, cboAutoTest_Power_Max_249.TextChanged,
                                                                        cboAutoTest_Power_Max_250.TextChanged, cboAutoTest_Power_Max_251.TextChanged, cboAutoTest_Power_Max_252.TextChanged, cboAutoTest_Power_Max_253.TextChanged, cboAutoTest_Power_Max_254.TextChanged, cboAutoTest_Power_Max_255.TextChanged, cboAutoTest_Power_Max_256.TextChanged, cboAutoTest_Power_Max_257.TextChanged, cboAutoTest_Power_Max_258.TextChanged, cboAutoTest_Power_Max_259.TextChanged,
                                                                        cboAutoTest_Power_Max_260.TextChanged, cboAutoTest_Power_Max_261.TextChanged, cboAutoTest_Power_Max_262.TextChanged, cboAutoTest_Power_Max_263.TextChanged, cboAutoTest_Power_Max_264.TextChanged, cboAutoTest_Power_Max_265.TextChanged, cboAutoTest_Power_Max_266.TextChanged, cboAutoTest_Power_Max_267.TextChanged, cboAutoTest_Power_Max_268.TextChanged, cboAutoTest_Power_Max_269.TextChanged
        ' Guard as above: nothing is saved or copied while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim lint_ItemIndex As Integer
        Dim lint_J As Integer
        Select Case CInt(CType(sender, ComboBox).Tag)
            ' The maximum value is saved before any block copy, just as in the minimum handler.
            Case 0 To 272
                AutoTest_OptConvSave_PwrRangeMax(CInt(CType(sender, ComboBox).Tag))
                ' Same block arithmetic as for the minimum: Tag 272 gives (272 - 270) * 100 = 200,
                ' so elements 200 onward of gcboAutoTest_Power_Max receive the text.
                If CInt(CType(sender, ComboBox).Tag) = 270 Or CInt(CType(sender, ComboBox).Tag) = 271 Or CInt(CType(sender, ComboBox).Tag) = 272 Then
                    lint_ItemIndex = CInt(CType(sender, ComboBox).Tag)
                    For lint_J = 0 To AUTO_TEST_ITEM_TOTAL - 1
                        ' Each changed Text raises TextChanged on that target box while the loop
                        ' runs.
                        gcboAutoTest_Power_Max((lint_ItemIndex - 270) * 100 + lint_J).Text = CType(sender, ComboBox).Text
                    Next
                    ' Selects tab page 0, 1 or 2 for Tags 270, 271 or 272, after all boxes in the
                    ' block have been filled.
                    If CInt(CType(sender, ComboBox).Tag) = 270 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(0)
                    End If
                    If CInt(CType(sender, ComboBox).Tag) = 271 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(1)
                    End If
                    If CInt(CType(sender, ComboBox).Tag) = 272 Then
                        tcAutoTest_1.SelectedTab = tcAutoTest_1.TabPages(2)
                    End If
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Two timers share this handler and are told apart by Tag. Unlike the control handlers, it
    ''' does not check giPcProgramOptMask. Any runtime error jumps to L0.
    ''' </summary>
    Private Sub tmrAutoTest_Tick(sender As Object, e As EventArgs) Handles tmrAutoTest_0.Tick, tmrAutoTest_1.Tick
        On Error GoTo L0
        Select Case CInt(CType(sender, Timer).Tag)
            Case 0
                ' Tag 0 counts ticks in giAutoTest_UpdateGridWheel and acts only on the sixth,
                ' when the count first exceeds 5.
                giAutoTest_UpdateGridWheel += 1
                If giAutoTest_UpdateGridWheel > 5 Then
                    ' The timer stops itself and the counter goes back to 0 before
                    ' AutoTest_InitGrid runs, so the next start of this timer counts from zero
                    ' again.
                    CType(sender, Timer).Enabled = False
                    giAutoTest_UpdateGridWheel = 0
                    AutoTest_InitGrid()
                    ' The status text is set only after AutoTest_InitGrid returns.
                    AutoTest_SetOpStatus("表格已更新!")
                End If
            Case 1
                Dim lstrTimeConsumption As String
                ' Tag 1 adds one to giAutoTest_TimeConsumptionWheel on each tick and never resets
                ' it here, so the shown time keeps growing until other code clears the counter.
                giAutoTest_TimeConsumptionWheel += 1
                ' Each tick counts as 200 units over 1000, shown as seconds. For example, 7 ticks
                ' give 7 * 200 / 1000 = 1.4 and 10 ticks give 2.0. The / operator yields a Double,
                ' and F1 keeps exactly one decimal place.
                lstrTimeConsumption = ((giAutoTest_TimeConsumptionWheel * 200) / 1000).ToString("F1")
                ' The same string goes to gstrAutoTest_TimeConsumption and into the label, so the
                ' shared value always matches the last text shown.
                gstrAutoTest_TimeConsumption = lstrTimeConsumption
                lblAutoTest_1.Text = "此项调节耗时: " & lstrTimeConsumption & " 秒"
        End Select
        ' Keeps the normal path from falling into the error label below.
        Exit Sub
L0:
        ' Reports the handler name and the timer's Tag through ShowErr. After an error, the
        ' handler ends without stopping the timer or resetting either counter.
        ShowErr("frmAutoTest->tmrAutoTest_Tick 240731_144601  Error: " & CInt(CType(sender, Timer).Tag))
    End Sub

End Class
