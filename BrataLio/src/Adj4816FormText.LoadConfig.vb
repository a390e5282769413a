' Reads the adjustment area of the shared SoftAdjModule.FlashImage and shows it on frmAdj4816.
' Where a byte is out of range for its control, the repaired value is written back into the image,
' so the image and the controls agree afterwards. Almost every address is
' ChannelParameters.ConfigFieldL + ConfigFieldCh plus a fixed offset, running in contiguous blocks
' from +1 to +565; a further group, used only when ModelCode is not "LYCG003", is addressed
' relative to ADJ_2A00_FIR_ADDR. Four ShowRange groups come from the INI file and go to
' ApplySelectionRange. The load is bracketed by MultiMain.IncrementOptMask and DecrementOptMask,
' and any runtime error ends it through ErrorHandler with a False result. Option Compare Text
' makes the ModelCode string tests case-insensitive, so "lycg003" would also match.
Option Compare Text

Partial Module Adj4816FormText


    '=====================================================================
    'Adj 4816 数据读取显示
    '=====================================================================
    Public Function LoadAdj4816Config() As Boolean
        ' Loop counter for the offset-based blocks; every block runs i from 0, so i is also the
        ' index into that block's control array.
        Dim i As Integer
        ' Holds the base address of the current block. The later 2A/2B loops also use it as the
        ' loop variable, holding an absolute register number such as &H2A05 rather than a base
        ' offset.
        Dim Index As Integer
        ' Used only as the counter for the battery checksum loop near the end.
        Dim Temp As Integer
        ' The 61 receive-tune controls, in image order. The loop at +415 runs i from 0 to 60, so
        ' this array must keep exactly 61 entries in the same order as the bytes they show.
        Dim nudAdj4819_RxTune() As NumericUpDown = {frmAdj4816.nudAdj4819_RxTune_0, frmAdj4816.nudAdj4819_RxTune_1, _
                                             frmAdj4816.nudAdj4819_RxTune_2, frmAdj4816.nudAdj4819_RxTune_3, _
                                             frmAdj4816.nudAdj4819_RxTune_4, frmAdj4816.nudAdj4819_RxTune_5, _
                                             frmAdj4816.nudAdj4819_RxTune_6, frmAdj4816.nudAdj4819_RxTune_7, _
                                             frmAdj4816.nudAdj4819_RxTune_8, frmAdj4816.nudAdj4819_RxTune_9, _
                                             frmAdj4816.nudAdj4819_RxTune_10, frmAdj4816.nudAdj4819_RxTune_11, _
                                             frmAdj4816.nudAdj4819_RxTune_12, frmAdj4816.nudAdj4819_RxTune_13, _
                                             frmAdj4816.nudAdj4819_RxTune_14, frmAdj4816.nudAdj4819_RxTune_15, _
                                             frmAdj4816.nudAdj4819_RxTune_16, frmAdj4816.nudAdj4819_RxTune_17, _
                                             frmAdj4816.nudAdj4819_RxTune_18, frmAdj4816.nudAdj4819_RxTune_19, _
                                             frmAdj4816.nudAdj4819_RxTune_20, frmAdj4816.nudAdj4819_RxTune_21, _
                                             frmAdj4816.nudAdj4819_RxTune_22, frmAdj4816.nudAdj4819_RxTune_23, _
                                             frmAdj4816.nudAdj4819_RxTune_24, frmAdj4816.nudAdj4819_RxTune_25, _
                                             frmAdj4816.nudAdj4819_RxTune_26, frmAdj4816.nudAdj4819_RxTune_27, _
                                             frmAdj4816.nudAdj4819_RxTune_28, frmAdj4816.nudAdj4819_RxTune_29, _
                                             frmAdj4816.nudAdj4819_RxTune_30, frmAdj4816.nudAdj4819_RxTune_31, _
                                             frmAdj4816.nudAdj4819_RxTune_32, frmAdj4816.nudAdj4819_RxTune_33, _
                                             frmAdj4816.nudAdj4819_RxTune_34, frmAdj4816.nudAdj4819_RxTune_35, _
                                             frmAdj4816.nudAdj4819_RxTune_36, frmAdj4816.nudAdj4819_RxTune_37, _
                                             frmAdj4816.nudAdj4819_RxTune_38, frmAdj4816.nudAdj4819_RxTune_39, _
                                             frmAdj4816.nudAdj4819_RxTune_40, frmAdj4816.nudAdj4819_RxTune_41, _
                                             frmAdj4816.nudAdj4819_RxTune_42, frmAdj4816.nudAdj4819_RxTune_43, _
                                             frmAdj4816.nudAdj4819_RxTune_44, frmAdj4816.nudAdj4819_RxTune_45, _
                                             frmAdj4816.nudAdj4819_RxTune_46, frmAdj4816.nudAdj4819_RxTune_47, _
                                             frmAdj4816.nudAdj4819_RxTune_48, frmAdj4816.nudAdj4819_RxTune_49, _
                                             frmAdj4816.nudAdj4819_RxTune_50, frmAdj4816.nudAdj4819_RxTune_51, _
                                             frmAdj4816.nudAdj4819_RxTune_52, frmAdj4816.nudAdj4819_RxTune_53, _
                                             frmAdj4816.nudAdj4819_RxTune_54, frmAdj4816.nudAdj4819_RxTune_55, _
                                             frmAdj4816.nudAdj4819_RxTune_56, frmAdj4816.nudAdj4819_RxTune_57, _
                                             frmAdj4816.nudAdj4819_RxTune_58, frmAdj4816.nudAdj4819_RxTune_59, _
                                             frmAdj4816.nudAdj4819_RxTune_60} '61
        ' Eleven controls filled from the block at +358; the array name and the control names
        ' differ, but the loop below indexes this array.
        Dim nudAdj4819_AdjVoxMax() As NumericUpDown = {frmAdj4816.nudAdj4819_AdjVox_0, frmAdj4816.nudAdj4819_AdjVox_1, _
                                              frmAdj4816.nudAdj4819_AdjVox_2, frmAdj4816.nudAdj4819_AdjVox_3, _
                                              frmAdj4816.nudAdj4819_AdjVox_4, frmAdj4816.nudAdj4819_AdjVox_5, _
                                              frmAdj4816.nudAdj4819_AdjVox_6, frmAdj4816.nudAdj4819_AdjVox_7, _
                                              frmAdj4816.nudAdj4819_AdjVox_8, frmAdj4816.nudAdj4819_AdjVox_9, _
                                              frmAdj4816.nudAdj4819_AdjVox_10} '11
        ' Ten controls filled from the block at +486, which is why that loop stops at 9 rather
        ' than 10.
        Dim nudAdj4819_BkLigBright() As NumericUpDown = {frmAdj4816.nudAdj4819_BkLigBright_0, frmAdj4816.nudAdj4819_BkLigBright_1, _
                                                           frmAdj4816.nudAdj4819_BkLigBright_2, frmAdj4816.nudAdj4819_BkLigBright_3, _
                                                           frmAdj4816.nudAdj4819_BkLigBright_4, frmAdj4816.nudAdj4819_BkLigBright_5, _
                                                           frmAdj4816.nudAdj4819_BkLigBright_6, frmAdj4816.nudAdj4819_BkLigBright_7, _
                                                           frmAdj4816.nudAdj4819_BkLigBright_8, frmAdj4816.nudAdj4819_BkLigBright_9} '10
        ' Eleven volume-level controls for the block at +385.
        Dim nudAdj4819_VolLevel() As NumericUpDown = {frmAdj4816.nudAdj4819_VolLevel0_4819, frmAdj4816.nudAdj4819_VolLevel1_4819, _
                                                    frmAdj4816.nudAdj4819_VolLevel2_4819, frmAdj4816.nudAdj4819_VolLevel3_4819, _
                                                    frmAdj4816.nudAdj4819_VolLevel4_4819, frmAdj4816.nudAdj4819_VolLevel5_4819, _
                                                    frmAdj4816.nudAdj4819_VolLevel6_4819, frmAdj4816.nudAdj4819_VolLevel7_4819, _
                                                    frmAdj4816.nudAdj4819_VolLevel8_4819, frmAdj4816.nudAdj4819_VolLevel9_4819, _
                                                    frmAdj4816.nudAdj4819_VolLevel10_4819} '11
        ' Eleven wide squelch threshold controls for the block at +336; element i shows the byte
        ' at +336 + i.
        Dim nudAdj4819_WideSql() As NumericUpDown = {frmAdj4816.nudAdj4819_WideSql_0, frmAdj4816.nudAdj4819_WideSql_1, _
                                                       frmAdj4816.nudAdj4819_WideSql_2, frmAdj4816.nudAdj4819_WideSql_3, _
                                                       frmAdj4816.nudAdj4819_WideSql_4, frmAdj4816.nudAdj4819_WideSql_5, _
                                                       frmAdj4816.nudAdj4819_WideSql_6, frmAdj4816.nudAdj4819_WideSql_7, _
                                                       frmAdj4816.nudAdj4819_WideSql_8, frmAdj4816.nudAdj4819_WideSql_9, _
                                                       frmAdj4816.nudAdj4819_WideSql_10} '11
        ' Eleven narrow squelch threshold controls for the block at +347, directly after the wide
        ' block.
        Dim nudAdj4819_NarrSql() As NumericUpDown = {frmAdj4816.nudAdj4819_NarrSql_0, frmAdj4816.nudAdj4819_NarrSql_1, _
                                                   frmAdj4816.nudAdj4819_NarrSql_2, frmAdj4816.nudAdj4819_NarrSql_3, _
                                                   frmAdj4816.nudAdj4819_NarrSql_4, frmAdj4816.nudAdj4819_NarrSql_5, _
                                                   frmAdj4816.nudAdj4819_NarrSql_6, frmAdj4816.nudAdj4819_NarrSql_7, _
                                                   frmAdj4816.nudAdj4819_NarrSql_8, frmAdj4816.nudAdj4819_NarrSql_9, _
                                                   frmAdj4816.nudAdj4819_NarrSql_10} '11
        ' Typed as Control because it mixes kinds: elements 0 and 1 are NumericUpDown and elements
        ' 2 to 5 are ComboBox. The loop at +480 tests the type of each element to decide how to
        ' clamp and show the byte.
        Dim cboAdj4819_AdjThresSql() As Control = {frmAdj4816.nudAdj4819_AdjThresSql_0, frmAdj4816.nudAdj4819_AdjThresSql_1, _
                                              frmAdj4816.cboAdj4819_AdjThresSql_2, frmAdj4816.cboAdj4819_AdjThresSql_3, _
                                              frmAdj4816.cboAdj4819_AdjThresSql_4, frmAdj4816.cboAdj4819_AdjThresSql_5} '6
        ' Three controls for the bytes at +382, +383 and +384; the loop clamps each against its
        ' own Maximum.
        Dim cboAdj4819_DeNoiseAdj() As NumericUpDown = {frmAdj4816.nudAdj4819_MicSens_DeNoise, frmAdj4816.nudAdj4819_RxVol_Wide_Dac12_DeNoise, _
                                                     frmAdj4816.nudAdj4819_RxVol_Narrow_Dac12_DeNoise} '3
        ' Eighteen mixed controls for the bytes at +396 through +413, again typed as Control so
        ' the loop can branch on ComboBox versus NumericUpDown.
        Dim cboAdj4819Adj() As Control = {frmAdj4816.nudAdj4819_MicSens, frmAdj4816.nudAdj4819_ModuSens_Coarse, _
                                           frmAdj4816.nudAdj4819_ModuSens_Fine, frmAdj4816.cboAdj4819_DcsDev, _
                                           frmAdj4816.cboAdj4819_CtcssDev, frmAdj4816.cboAdj4819_RxVol_Wide_Gain1, _
                                           frmAdj4816.nudAdj4819_RxVol_Wide_Gain2, frmAdj4816.nudAdj4819_RxVol_Wide_Dac12, _
                                           frmAdj4816.cboAdj4819_Wide_Compand, frmAdj4816.cboAdj4819_RxVol_Narrow_Gain1, _
                                           frmAdj4816.nudAdj4819_RxVol_Narrow_Gain2, frmAdj4816.nudAdj4819_RxVol_Narrow_Dac12, _
                                           frmAdj4816.cboAdj4819_Narr_Compand, frmAdj4816.cboAdj4819_TxResp_300Hz, _
                                           frmAdj4816.cboAdj4819_TxResp_3000Hz, frmAdj4816.cboAdj4819_RxResp_300Hz, _
                                           frmAdj4816.cboAdj4819_RxResp_3000Hz, frmAdj4816.nudAdj4819_EndToneDev} '18
        ' One control per register &H2A01 to &H2ACC, 204 in all. The loop computes the element as
        ' Index - &H2A01, so &H2A05 maps to element 4; any gap or reorder here shifts every later
        ' register onto the wrong control.
        Dim nudAdj4816_2AXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2A01, frmAdj4816.nudAdj4816_2A02, _
                                              frmAdj4816.nudAdj4816_2A03, frmAdj4816.nudAdj4816_2A04, _
                                              frmAdj4816.nudAdj4816_2A05, frmAdj4816.nudAdj4816_2A06, _
                                              frmAdj4816.nudAdj4816_2A07, frmAdj4816.nudAdj4816_2A08, _
                                              frmAdj4816.nudAdj4816_2A09, frmAdj4816.nudAdj4816_2A0A, _
                                              frmAdj4816.nudAdj4816_2A0B, frmAdj4816.nudAdj4816_2A0C, _
                                              frmAdj4816.nudAdj4816_2A0D, frmAdj4816.nudAdj4816_2A0E, _
                                              frmAdj4816.nudAdj4816_2A0F, frmAdj4816.nudAdj4816_2A10, _
                                              frmAdj4816.nudAdj4816_2A11, frmAdj4816.nudAdj4816_2A12, _
                                              frmAdj4816.nudAdj4816_2A13, frmAdj4816.nudAdj4816_2A14, _
                                              frmAdj4816.nudAdj4816_2A15, frmAdj4816.nudAdj4816_2A16, _
                                              frmAdj4816.nudAdj4816_2A17, frmAdj4816.nudAdj4816_2A18, _
                                              frmAdj4816.nudAdj4816_2A19, frmAdj4816.nudAdj4816_2A1A, _
                                              frmAdj4816.nudAdj4816_2A1B, frmAdj4816.nudAdj4816_2A1C, _
                                              frmAdj4816.nudAdj4816_2A1D, frmAdj4816.nudAdj4816_2A1E, _
                                              frmAdj4816.nudAdj4816_2A1F, frmAdj4816.nudAdj4816_2A20, _
                                              frmAdj4816.nudAdj4816_2A21, frmAdj4816.nudAdj4816_2A22, _
                                              frmAdj4816.nudAdj4816_2A23, frmAdj4816.nudAdj4816_2A24, _
                                              frmAdj4816.nudAdj4816_2A25, frmAdj4816.nudAdj4816_2A26, _
                                              frmAdj4816.nudAdj4816_2A27, frmAdj4816.nudAdj4816_2A28, _
                                              frmAdj4816.nudAdj4816_2A29, frmAdj4816.nudAdj4816_2A2A, _
                                              frmAdj4816.nudAdj4816_2A2B, frmAdj4816.nudAdj4816_2A2C, _
                                              frmAdj4816.nudAdj4816_2A2D, frmAdj4816.nudAdj4816_2A2E, _
                                              frmAdj4816.nudAdj4816_2A2F, frmAdj4816.nudAdj4816_2A30, _
                                              frmAdj4816.nudAdj4816_2A31, frmAdj4816.nudAdj4816_2A32, _
                                              frmAdj4816.nudAdj4816_2A33, frmAdj4816.nudAdj4816_2A34, _
                                              frmAdj4816.nudAdj4816_2A35, frmAdj4816.nudAdj4816_2A36, _
                                              frmAdj4816.nudAdj4816_2A37, frmAdj4816.nudAdj4816_2A38, _
                                              frmAdj4816.nudAdj4816_2A39, frmAdj4816.nudAdj4816_2A3A, _
                                              frmAdj4816.nudAdj4816_2A3B, frmAdj4816.nudAdj4816_2A3C, _
                                              frmAdj4816.nudAdj4816_2A3D, frmAdj4816.nudAdj4816_2A3E, _
                                              frmAdj4816.nudAdj4816_2A3F, frmAdj4816.nudAdj4816_2A40, _
                                              frmAdj4816.nudAdj4816_2A41, frmAdj4816.nudAdj4816_2A42, _
                                              frmAdj4816.nudAdj4816_2A43, frmAdj4816.nudAdj4816_2A44, _
                                              frmAdj4816.nudAdj4816_2A45, frmAdj4816.nudAdj4816_2A46, _
                                              frmAdj4816.nudAdj4816_2A47, frmAdj4816.nudAdj4816_2A48, _
                                              frmAdj4816.nudAdj4816_2A49, frmAdj4816.nudAdj4816_2A4A, _
                                              frmAdj4816.nudAdj4816_2A4B, frmAdj4816.nudAdj4816_2A4C, _
                                              frmAdj4816.nudAdj4816_2A4D, frmAdj4816.nudAdj4816_2A4E, _
                                              frmAdj4816.nudAdj4816_2A4F, frmAdj4816.nudAdj4816_2A50, _
                                              frmAdj4816.nudAdj4816_2A51, frmAdj4816.nudAdj4816_2A52, _
                                              frmAdj4816.nudAdj4816_2A53, frmAdj4816.nudAdj4816_2A54, _
                                              frmAdj4816.nudAdj4816_2A55, frmAdj4816.nudAdj4816_2A56, _
                                              frmAdj4816.nudAdj4816_2A57, frmAdj4816.nudAdj4816_2A58, _
                                              frmAdj4816.nudAdj4816_2A59, frmAdj4816.nudAdj4816_2A5A, _
                                              frmAdj4816.nudAdj4816_2A5B, frmAdj4816.nudAdj4816_2A5C, _
                                              frmAdj4816.nudAdj4816_2A5D, frmAdj4816.nudAdj4816_2A5E, _
                                              frmAdj4816.nudAdj4816_2A5F, frmAdj4816.nudAdj4816_2A60, _
                                              frmAdj4816.nudAdj4816_2A61, frmAdj4816.nudAdj4816_2A62, _
                                              frmAdj4816.nudAdj4816_2A63, frmAdj4816.nudAdj4816_2A64, _
                                              frmAdj4816.nudAdj4816_2A65, frmAdj4816.nudAdj4816_2A66, _
                                              frmAdj4816.nudAdj4816_2A67, frmAdj4816.nudAdj4816_2A68, _
                                              frmAdj4816.nudAdj4816_2A69, frmAdj4816.nudAdj4816_2A6A, _
                                              frmAdj4816.nudAdj4816_2A6B, frmAdj4816.nudAdj4816_2A6C, _
                                              frmAdj4816.nudAdj4816_2A6D, frmAdj4816.nudAdj4816_2A6E, _
                                              frmAdj4816.nudAdj4816_2A6F, frmAdj4816.nudAdj4816_2A70, _
                                              frmAdj4816.nudAdj4816_2A71, frmAdj4816.nudAdj4816_2A72, _
                                              frmAdj4816.nudAdj4816_2A73, frmAdj4816.nudAdj4816_2A74, _
                                              frmAdj4816.nudAdj4816_2A75, frmAdj4816.nudAdj4816_2A76, _
                                              frmAdj4816.nudAdj4816_2A77, frmAdj4816.nudAdj4816_2A78, _
                                              frmAdj4816.nudAdj4816_2A79, frmAdj4816.nudAdj4816_2A7A, _
                                              frmAdj4816.nudAdj4816_2A7B, frmAdj4816.nudAdj4816_2A7C, _
                                              frmAdj4816.nudAdj4816_2A7D, frmAdj4816.nudAdj4816_2A7E, _
                                              frmAdj4816.nudAdj4816_2A7F, frmAdj4816.nudAdj4816_2A80, _
                                              frmAdj4816.nudAdj4816_2A81, frmAdj4816.nudAdj4816_2A82, _
                                              frmAdj4816.nudAdj4816_2A83, frmAdj4816.nudAdj4816_2A84, _
                                              frmAdj4816.nudAdj4816_2A85, frmAdj4816.nudAdj4816_2A86, _
                                              frmAdj4816.nudAdj4816_2A87, frmAdj4816.nudAdj4816_2A88, _
                                              frmAdj4816.nudAdj4816_2A89, frmAdj4816.nudAdj4816_2A8A, _
                                              frmAdj4816.nudAdj4816_2A8B, frmAdj4816.nudAdj4816_2A8C, _
                                              frmAdj4816.nudAdj4816_2A8D, frmAdj4816.nudAdj4816_2A8E, _
                                              frmAdj4816.nudAdj4816_2A8F, frmAdj4816.nudAdj4816_2A90, _
                                              frmAdj4816.nudAdj4816_2A91, frmAdj4816.nudAdj4816_2A92, _
                                              frmAdj4816.nudAdj4816_2A93, frmAdj4816.nudAdj4816_2A94, _
                                              frmAdj4816.nudAdj4816_2A95, frmAdj4816.nudAdj4816_2A96, _
                                              frmAdj4816.nudAdj4816_2A97, frmAdj4816.nudAdj4816_2A98, _
                                              frmAdj4816.nudAdj4816_2A99, frmAdj4816.nudAdj4816_2A9A, _
                                              frmAdj4816.nudAdj4816_2A9B, frmAdj4816.nudAdj4816_2A9C, _
                                              frmAdj4816.nudAdj4816_2A9D, frmAdj4816.nudAdj4816_2A9E, _
                                              frmAdj4816.nudAdj4816_2A9F, frmAdj4816.nudAdj4816_2AA0, _
                                              frmAdj4816.nudAdj4816_2AA1, frmAdj4816.nudAdj4816_2AA2, _
                                              frmAdj4816.nudAdj4816_2AA3, frmAdj4816.nudAdj4816_2AA4, _
                                              frmAdj4816.nudAdj4816_2AA5, frmAdj4816.nudAdj4816_2AA6, _
                                              frmAdj4816.nudAdj4816_2AA7, frmAdj4816.nudAdj4816_2AA8, _
                                              frmAdj4816.nudAdj4816_2AA9, frmAdj4816.nudAdj4816_2AAA, _
                                              frmAdj4816.nudAdj4816_2AAB, frmAdj4816.nudAdj4816_2AAC, _
                                              frmAdj4816.nudAdj4816_2AAD, frmAdj4816.nudAdj4816_2AAE, _
                                              frmAdj4816.nudAdj4816_2AAF, frmAdj4816.nudAdj4816_2AB0, _
                                              frmAdj4816.nudAdj4816_2AB1, frmAdj4816.nudAdj4816_2AB2, _
                                              frmAdj4816.nudAdj4816_2AB3, frmAdj4816.nudAdj4816_2AB4, _
                                              frmAdj4816.nudAdj4816_2AB5, frmAdj4816.nudAdj4816_2AB6, _
                                              frmAdj4816.nudAdj4816_2AB7, frmAdj4816.nudAdj4816_2AB8, _
                                              frmAdj4816.nudAdj4816_2AB9, frmAdj4816.nudAdj4816_2ABA, _
                                              frmAdj4816.nudAdj4816_2ABB, frmAdj4816.nudAdj4816_2ABC, _
                                              frmAdj4816.nudAdj4816_2ABD, frmAdj4816.nudAdj4816_2ABE, _
                                              frmAdj4816.nudAdj4816_2ABF, frmAdj4816.nudAdj4816_2AC0, _
                                              frmAdj4816.nudAdj4816_2AC1, frmAdj4816.nudAdj4816_2AC2, _
                                              frmAdj4816.nudAdj4816_2AC3, frmAdj4816.nudAdj4816_2AC4, _
                                              frmAdj4816.nudAdj4816_2AC5, frmAdj4816.nudAdj4816_2AC6, _
                                              frmAdj4816.nudAdj4816_2AC7, frmAdj4816.nudAdj4816_2AC8, _
                                              frmAdj4816.nudAdj4816_2AC9, frmAdj4816.nudAdj4816_2ACA, _
                                              frmAdj4816.nudAdj4816_2ACB, frmAdj4816.nudAdj4816_2Acc} '204
        ' Controls for registers &H2B01 to &H2B33, 51 entries, indexed as Index - &H2B01.
        Dim nudAdj4816_2BXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2B01, frmAdj4816.nudAdj4816_2B02, _
                                              frmAdj4816.nudAdj4816_2B03, frmAdj4816.nudAdj4816_2B04, _
                                              frmAdj4816.nudAdj4816_2B05, frmAdj4816.nudAdj4816_2B06, _
                                              frmAdj4816.nudAdj4816_2B07, frmAdj4816.nudAdj4816_2B08, _
                                              frmAdj4816.nudAdj4816_2B09, frmAdj4816.nudAdj4816_2B0A, _
                                              frmAdj4816.nudAdj4816_2B0B, frmAdj4816.nudAdj4816_2B0C, _
                                              frmAdj4816.nudAdj4816_2B0D, frmAdj4816.nudAdj4816_2B0E, _
                                              frmAdj4816.nudAdj4816_2B0F, frmAdj4816.nudAdj4816_2B10, _
                                              frmAdj4816.nudAdj4816_2B11, frmAdj4816.nudAdj4816_2B12, _
                                              frmAdj4816.nudAdj4816_2B13, frmAdj4816.nudAdj4816_2B14, _
                                              frmAdj4816.nudAdj4816_2B15, frmAdj4816.nudAdj4816_2B16, _
                                              frmAdj4816.nudAdj4816_2B17, frmAdj4816.nudAdj4816_2B18, _
                                              frmAdj4816.nudAdj4816_2B19, frmAdj4816.nudAdj4816_2B1A, _
                                              frmAdj4816.nudAdj4816_2B1B, frmAdj4816.nudAdj4816_2B1C, _
                                              frmAdj4816.nudAdj4816_2B1D, frmAdj4816.nudAdj4816_2B1E, _
                                              frmAdj4816.nudAdj4816_2B1F, frmAdj4816.nudAdj4816_2B20, _
                                              frmAdj4816.nudAdj4816_2B21, frmAdj4816.nudAdj4816_2B22, _
                                              frmAdj4816.nudAdj4816_2B23, frmAdj4816.nudAdj4816_2B24, _
                                              frmAdj4816.nudAdj4816_2B25, frmAdj4816.nudAdj4816_2B26, _
                                              frmAdj4816.nudAdj4816_2B27, frmAdj4816.nudAdj4816_2B28, _
                                              frmAdj4816.nudAdj4816_2B29, frmAdj4816.nudAdj4816_2B2A, _
                                              frmAdj4816.nudAdj4816_2B2B, frmAdj4816.nudAdj4816_2B2C, _
                                              frmAdj4816.nudAdj4816_2B2D, frmAdj4816.nudAdj4816_2B2E, _
                                              frmAdj4816.nudAdj4816_2B2F, frmAdj4816.nudAdj4816_2B30, _
                                              frmAdj4816.nudAdj4816_2B31, frmAdj4816.nudAdj4816_2B32, _
                                              frmAdj4816.nudAdj4816_2B33} '51
        ' Despite the 2C name, this holds the controls for registers &H2B67 to &H2BCC, 102
        ' entries, and the loop indexes it as Index - &H2B67.
        Dim nudAdj4816_2CXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2B67, frmAdj4816.nudAdj4816_2B68, _
                                              frmAdj4816.nudAdj4816_2B69, frmAdj4816.nudAdj4816_2B6A, _
                                              frmAdj4816.nudAdj4816_2B6B, frmAdj4816.nudAdj4816_2B6C, _
                                              frmAdj4816.nudAdj4816_2B6D, frmAdj4816.nudAdj4816_2B6E, _
                                              frmAdj4816.nudAdj4816_2B6F, frmAdj4816.nudAdj4816_2B70, _
                                              frmAdj4816.nudAdj4816_2B71, frmAdj4816.nudAdj4816_2B72, _
                                              frmAdj4816.nudAdj4816_2B73, frmAdj4816.nudAdj4816_2B74, _
                                              frmAdj4816.nudAdj4816_2B75, frmAdj4816.nudAdj4816_2B76, _
                                              frmAdj4816.nudAdj4816_2B77, frmAdj4816.nudAdj4816_2B78, _
                                              frmAdj4816.nudAdj4816_2B79, frmAdj4816.nudAdj4816_2B7A, _
                                              frmAdj4816.nudAdj4816_2B7B, frmAdj4816.nudAdj4816_2B7C, _
                                              frmAdj4816.nudAdj4816_2B7D, frmAdj4816.nudAdj4816_2B7E, _
                                              frmAdj4816.nudAdj4816_2B7F, frmAdj4816.nudAdj4816_2B80, _
                                              frmAdj4816.nudAdj4816_2B81, frmAdj4816.nudAdj4816_2B82, _
                                              frmAdj4816.nudAdj4816_2B83, frmAdj4816.nudAdj4816_2B84, _
                                              frmAdj4816.nudAdj4816_2B85, frmAdj4816.nudAdj4816_2B86, _
                                              frmAdj4816.nudAdj4816_2B87, frmAdj4816.nudAdj4816_2B88, _
                                              frmAdj4816.nudAdj4816_2B89, frmAdj4816.nudAdj4816_2B8A, _
                                              frmAdj4816.nudAdj4816_2B8B, frmAdj4816.nudAdj4816_2B8C, _
                                              frmAdj4816.nudAdj4816_2B8D, frmAdj4816.nudAdj4816_2B8E, _
                                              frmAdj4816.nudAdj4816_2B8F, frmAdj4816.nudAdj4816_2B90, _
                                              frmAdj4816.nudAdj4816_2B91, frmAdj4816.nudAdj4816_2B92, _
                                              frmAdj4816.nudAdj4816_2B93, frmAdj4816.nudAdj4816_2B94, _
                                              frmAdj4816.nudAdj4816_2B95, frmAdj4816.nudAdj4816_2B96, _
                                              frmAdj4816.nudAdj4816_2B97, frmAdj4816.nudAdj4816_2B98, _
                                              frmAdj4816.nudAdj4816_2B99, frmAdj4816.nudAdj4816_2B9A, _
                                              frmAdj4816.nudAdj4816_2B9B, frmAdj4816.nudAdj4816_2B9C, _
                                              frmAdj4816.nudAdj4816_2B9D, frmAdj4816.nudAdj4816_2B9E, _
                                              frmAdj4816.nudAdj4816_2B9F, frmAdj4816.nudAdj4816_2BA0, _
                                              frmAdj4816.nudAdj4816_2BA1, frmAdj4816.nudAdj4816_2BA2, _
                                              frmAdj4816.nudAdj4816_2BA3, frmAdj4816.nudAdj4816_2BA4, _
                                              frmAdj4816.nudAdj4816_2BA5, frmAdj4816.nudAdj4816_2BA6, _
                                              frmAdj4816.nudAdj4816_2BA7, frmAdj4816.nudAdj4816_2BA8, _
                                              frmAdj4816.nudAdj4816_2BA9, frmAdj4816.nudAdj4816_2BAA, _
                                              frmAdj4816.nudAdj4816_2BAB, frmAdj4816.nudAdj4816_2BAC, _
                                              frmAdj4816.nudAdj4816_2BAD, frmAdj4816.nudAdj4816_2BAE, _
                                              frmAdj4816.nudAdj4816_2BAF, frmAdj4816.nudAdj4816_2BB0, _
                                              frmAdj4816.nudAdj4816_2BB1, frmAdj4816.nudAdj4816_2BB2, _
                                              frmAdj4816.nudAdj4816_2BB3, frmAdj4816.nudAdj4816_2BB4, _
                                              frmAdj4816.nudAdj4816_2BB5, frmAdj4816.nudAdj4816_2BB6, _
                                              frmAdj4816.nudAdj4816_2BB7, frmAdj4816.nudAdj4816_2BB8, _
                                              frmAdj4816.nudAdj4816_2BB9, frmAdj4816.nudAdj4816_2BBA, _
                                              frmAdj4816.nudAdj4816_2BBB, frmAdj4816.nudAdj4816_2BBC, _
                                              frmAdj4816.nudAdj4816_2BBD, frmAdj4816.nudAdj4816_2BBE, _
                                              frmAdj4816.nudAdj4816_2BBF, frmAdj4816.nudAdj4816_2BC0, _
                                              frmAdj4816.nudAdj4816_2BC1, frmAdj4816.nudAdj4816_2BC2, _
                                              frmAdj4816.nudAdj4816_2BC3, frmAdj4816.nudAdj4816_2BC4, _
                                              frmAdj4816.nudAdj4816_2BC5, frmAdj4816.nudAdj4816_2BC6, _
                                              frmAdj4816.nudAdj4816_2BC7, frmAdj4816.nudAdj4816_2BC8, _
                                              frmAdj4816.nudAdj4816_2BC9, frmAdj4816.nudAdj4816_2BCA, _
                                              frmAdj4816.nudAdj4816_2BCB, frmAdj4816.nudAdj4816_2BCC} '102
        ' Holds the controls for registers &H2AEA to &H2AF4, eleven entries, indexed as Index -
        ' &H2AEA.
        Dim nudAdj4816_2D0_2D10() As NumericUpDown = {frmAdj4816.nudAdj4816_2AEA, frmAdj4816.nudAdj4816_2AEB, _
                                                  frmAdj4816.nudAdj4816_2AEC, frmAdj4816.nudAdj4816_2AED, _
                                                  frmAdj4816.nudAdj4816_2AEE, frmAdj4816.nudAdj4816_2AEF, _
                                                  frmAdj4816.nudAdj4816_2AF0, frmAdj4816.nudAdj4816_2AF1, _
                                                  frmAdj4816.nudAdj4816_2AF2, frmAdj4816.nudAdj4816_2AF3, _
                                                  frmAdj4816.nudAdj4816_2AF4} '11
        ' Controls for registers &H2AF5 to &H2AFF, eleven entries, directly following the previous
        ' array's range.
        Dim nudAdj4816_2NXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2AF5, frmAdj4816.nudAdj4816_2AF6, _
                                               frmAdj4816.nudAdj4816_2AF7, frmAdj4816.nudAdj4816_2AF8, _
                                               frmAdj4816.nudAdj4816_2AF9, frmAdj4816.nudAdj4816_2AFA, _
                                               frmAdj4816.nudAdj4816_2AFB, frmAdj4816.nudAdj4816_2AFC, _
                                               frmAdj4816.nudAdj4816_2AFD, frmAdj4816.nudAdj4816_2AFE, _
                                               frmAdj4816.nudAdj4816_2AFF} '11
        ' Controls for registers &H2BEA to &H2BF4, eleven entries.
        Dim nudAdj4816_2FXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2BEA, frmAdj4816.nudAdj4816_2BEB, _
                                               frmAdj4816.nudAdj4816_2BEC, frmAdj4816.nudAdj4816_2BED, _
                                               frmAdj4816.nudAdj4816_2BEE, frmAdj4816.nudAdj4816_2BEF, _
                                               frmAdj4816.nudAdj4816_2BF0, frmAdj4816.nudAdj4816_2BF1, _
                                               frmAdj4816.nudAdj4816_2BF2, frmAdj4816.nudAdj4816_2BF3, _
                                               frmAdj4816.nudAdj4816_2BF4} '11
        ' Controls for registers &H2BF5 to &H2BFF, eleven entries, the last range read.
        Dim nudAdj4816_2GXX() As NumericUpDown = {frmAdj4816.nudAdj4816_2BF5, frmAdj4816.nudAdj4816_2BF6, _
                                               frmAdj4816.nudAdj4816_2BF7, frmAdj4816.nudAdj4816_2BF8, _
                                               frmAdj4816.nudAdj4816_2BF9, frmAdj4816.nudAdj4816_2BFA, _
                                               frmAdj4816.nudAdj4816_2BFB, frmAdj4816.nudAdj4816_2BFC, _
                                               frmAdj4816.nudAdj4816_2BFD, frmAdj4816.nudAdj4816_2BFE, _
                                               frmAdj4816.nudAdj4816_2BFF} '11

        ' From here on any runtime error, such as an out-of-range SelectedIndex, jumps to
        ' ErrorHandler. Statements already run stay applied, so a failed load can leave the form
        ' and the image partly updated.
        On Error GoTo ErrorHandler

        '** 数据初始化
        MultiMain.IncrementOptMask()

        '** 工作电流
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 1
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(PowerHighControls(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(PowerHighControls(i).Maximum)
            End If

            '2014.10.18

            frmAdj4816.SafeSetValue(PowerHighControls(i), SoftAdjModule.FlashImage(Index + i))
        Next
        '** 工作电流
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 68
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(PowerMidControls(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(PowerMidControls(i).Maximum)
            End If
            ' Shows the clamped byte for the middle block, which starts at +68, immediately after
            ' the 67 bytes from +1.
            frmAdj4816.SafeSetValue(PowerMidControls(i), SoftAdjModule.FlashImage(Index + i))
        Next
        '** 工作电流
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 135
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(PowerLowControls(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(PowerLowControls(i).Maximum)
            End If
            ' Shows the third power block, bytes +135 to +201, clamped the same way.
            frmAdj4816.SafeSetValue(PowerLowControls(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '** 软件校准--接收频率
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 415
        '1~61
        For i = 0 To 60
            '2013.12.19-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_RxTune(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = &H80
            End If
            ' Element i shows the byte at +415 + i, so this block covers +415 to +475.
            frmAdj4816.SafeSetValue(nudAdj4819_RxTune(i), SoftAdjModule.FlashImage(Index + i))
        Next

        ' Wide squelch adjustment block of 67 bytes from +202 to +268, clamped to each control's
        ' Maximum from the AdjWideSqlControls list.
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 202
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(AdjWideSqlControls(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(AdjWideSqlControls(i).Maximum)
            End If
            ' Shows the clamped byte; the image already holds the same value, so saving later
            ' writes what is displayed.
            frmAdj4816.SafeSetValue(AdjWideSqlControls(i), SoftAdjModule.FlashImage(Index + i))
        Next

        ' Narrow squelch adjustment block of 67 bytes from +269 to +335, directly after the wide
        ' block.
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 269
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(AdjNarrSqlControls(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(AdjNarrSqlControls(i).Maximum)
            End If
            ' Shows each narrow squelch byte after clamping.
            frmAdj4816.SafeSetValue(AdjNarrSqlControls(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '** 宽带静噪门限电压--宽带(0~10)
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 336
        ' Eleven bytes from +336 to +346; the block ends just before the narrow block at +347.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_WideSql(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(nudAdj4819_WideSql(i).Maximum)
            End If
            ' Shows each wide threshold byte after any clamp to its Maximum.
            frmAdj4816.SafeSetValue(nudAdj4819_WideSql(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '** 窄带静噪门限电压(0~10)
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 347
        ' Eleven bytes from +347 to +357.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_NarrSql(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(nudAdj4819_NarrSql(i).Maximum)
            End If
            ' Shows each narrow threshold byte after any clamp to its Maximum.
            frmAdj4816.SafeSetValue(nudAdj4819_NarrSql(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '** RX SENSE配置
        '== 7 6 5 4 3 2 1 0
        '0   lnaGain  MixGain  PGaGain
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 503
        ' One byte at +503 packs three fields: bits 7-5, bits 4-3 and bits 2-0. For a byte of &HB5
        ' (1011 0101), this gives index 5 here, 2 for the mixer field and 5 for the last field.
        ' Each combo must have enough items for its field's range, or the assignment throws into
        ' ErrorHandler.
        frmAdj4816.cboAdj4819_RxSense_LnaGain.SelectedIndex = (SoftAdjModule.FlashImage(Index) >> 5) And &H7
        ' Two-bit field from bits 4-3, so the index is 0 to 3.
        frmAdj4816.cboAdj4819_RxSense_MixGain.SelectedIndex = (SoftAdjModule.FlashImage(Index) >> 3) And &H3
        ' Three-bit field from bits 2-0, so the index is 0 to 7.
        frmAdj4816.cboAdj4819_RxSense_PgaGain.SelectedIndex = (SoftAdjModule.FlashImage(Index) >> 0) And &H7

        '** IN POWER OUT
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 501
        ' The byte at +501 splits into bits 7-6 for this combo and two three-bit fields for the
        ' numeric controls. For &HDA (1101 1010), the values are 3, 3 and 2.
        frmAdj4816.cboAdj4819_InPwrOut_High.SelectedIndex = (SoftAdjModule.FlashImage(Index) >> 6) And &H3
        ' Bits 5-3, a value from 0 to 7.
        frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_InPwrOut_Middle, (SoftAdjModule.FlashImage(Index) >> 3) And &H7)
        ' Bits 2-0, a value from 0 to 7.
        frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_InPwrOut_Low, (SoftAdjModule.FlashImage(Index) >> 0) And &H7)

        '2014.5.16
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 358
        ' Eleven bytes from +358 to +368, each clamped to its control's Maximum and written back.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_AdjVoxMax(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(nudAdj4819_AdjVoxMax(i).Maximum)
            End If
            ' Shows each byte of the +358 block after any clamp.
            frmAdj4816.SafeSetValue(nudAdj4819_AdjVoxMax(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '2014.5.16-TOT按键音1~10
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 486
        ' Ten bytes from +486 to +495, matching the ten-element array; i stops at 9.
        For i = 0 To 9
            '2014.10.18-TOT&MonVol
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_BkLigBright(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(nudAdj4819_BkLigBright(i).Maximum)
            End If

            ' Shows each byte of the +486 block after any clamp.
            frmAdj4816.SafeSetValue(nudAdj4819_BkLigBright(i), SoftAdjModule.FlashImage(Index + i))
        Next

        '2014.5.16-MonVol=400HZ
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 385
        ' Eleven bytes from +385 to +395, ending just before the +396 block.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If SoftAdjModule.FlashImage(Index + i) > Convert.ToInt32(nudAdj4819_VolLevel(i).Maximum) Then
                '使用默认值
                SoftAdjModule.FlashImage(Index + i) = Convert.ToInt32(nudAdj4819_VolLevel(i).Maximum)
            End If
            ' Shows each byte of the +385 block after any clamp.
            frmAdj4816.SafeSetValue(nudAdj4819_VolLevel(i), SoftAdjModule.FlashImage(Index + i))
        Next


        '2014.8.6
        '** 门限静噪电平配置1~6
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 480
        ' Six bytes from +480 to +485. Combo elements clamp to the last item, while numeric
        ' elements go straight to SafeSetValue without a clamp in this loop.
        For i = 0 To 5
            ' TypeOf decides how each element is handled; an element that is neither a ComboBox
            ' nor a NumericUpDown is skipped and its byte is left unchanged.
            If TypeOf cboAdj4819_AdjThresSql(i) Is ComboBox Then
                Dim cboctl As ComboBox = cboAdj4819_AdjThresSql(i)

                ' With an empty combo, the byte is neither clamped nor shown, so the image keeps
                ' whatever value it had.
                If cboctl.Items.Count > 0 Then
                    ' An index at or beyond the item count would throw on SelectedIndex. For
                    ' example, with 4 items a stored 9 becomes 3 and is written back to the image.
                    If SoftAdjModule.FlashImage(Index + i) >= cboctl.Items.Count Then
                        SoftAdjModule.FlashImage(Index + i) = cboctl.Items.Count - 1
                    End If
                    cboctl.SelectedIndex = SoftAdjModule.FlashImage(Index + i)
                End If
            ElseIf TypeOf cboAdj4819_AdjThresSql(i) Is NumericUpDown Then
                ' Passed as Control; SafeSetValue receives the raw byte with no Maximum check
                ' here.
                frmAdj4816.SafeSetValue(cboAdj4819_AdjThresSql(i), SoftAdjModule.FlashImage(Index + i))
            End If
        Next

        '** MIC防大小
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 382
        ' Three bytes from +382 to +384. Out-of-range values are replaced by half the range rather
        ' than by the top; for example, with Maximum 31 a stored 40 becomes 32 \ 2 = 16.
        For i = 0 To 2
            ' True whenever Maximum is 0 or more. When it is false the control is skipped entirely
            ' and its byte is not touched.
            If Convert.ToInt32(cboAdj4819_DeNoiseAdj(i).Maximum) + 1 > 0 Then
                ' The limit is Maximum + 1, so a byte equal to Maximum is kept as it is.
                If SoftAdjModule.FlashImage(Index + i) >= (Convert.ToInt32(cboAdj4819_DeNoiseAdj(i).Maximum) + 1) Then
                    SoftAdjModule.FlashImage(Index + i) = (Convert.ToInt32(cboAdj4819_DeNoiseAdj(i).Maximum) + 1) \ 2
                End If
                ' Shows the repaired byte for this element of the +382 block.
                frmAdj4816.SafeSetValue(cboAdj4819_DeNoiseAdj(i), SoftAdjModule.FlashImage(Index + i))
            End If
        Next

        '电平，频偏，音频信号电压，翻转频率;
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 396
        ' Eighteen bytes from +396 to +413, one per entry of cboAdj4819Adj, with the same
        ' combo-or-numeric split as the threshold loop.
        For i = 0 To 17
            ' Combo entries are clamped to the last item and written back, as in the threshold
            ' loop; numeric entries are passed through unchecked.
            If TypeOf cboAdj4819Adj(i) Is ComboBox Then
                Dim cboctl As ComboBox = cboAdj4819Adj(i)

                ' An empty combo leaves its byte unread and the selection unchanged.
                If cboctl.Items.Count > 0 Then
                    ' Example: with 8 items, a stored 12 becomes 7 in the image before it is
                    ' selected.
                    If SoftAdjModule.FlashImage(Index + i) >= cboctl.Items.Count Then
                        SoftAdjModule.FlashImage(Index + i) = cboctl.Items.Count - 1
                    End If
                    ' Safe to assign here, since the check above keeps the value below the item
                    ' count.
                    cboctl.SelectedIndex = SoftAdjModule.FlashImage(Index + i)
                End If
            ElseIf TypeOf cboAdj4819Adj(i) Is NumericUpDown Then
                ' Shows the raw byte for a numeric entry of the +396 block.
                frmAdj4816.SafeSetValue(cboAdj4819Adj(i), SoftAdjModule.FlashImage(Index + i))
            End If
        Next
        ' Runs after the values above are loaded, so the two Gain1 combos still receive their
        ' bytes but are hidden, together with their labels, for this model code.
        If ChannelParameters.ModelCode = "LYCG003" Then frmAdj4816.lblAdjMode_RxVol_Wide_Gain1.Visible = False : frmAdj4816.lblAdjMode_RxVol_Narrow_Gain1.Visible = False : frmAdj4816.cboAdj4819_RxVol_Wide_Gain1.Visible = False : frmAdj4816.cboAdj4819_RxVol_Narrow_Gain1.Visible = False

        '** 频偏
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 477
        ' A byte not below the item count is set to the last item and stored back. The
        ' TxPowerTotal byte at +479 goes to SelectedIndex with no range check, so such a value
        ' there throws and ends the load through ErrorHandler.
        If frmAdj4816.cboAdj4819_FreOffsetAdjDat.Items.Count > 0 AndAlso SoftAdjModule.FlashImage(Index) >= frmAdj4816.cboAdj4819_FreOffsetAdjDat.Items.Count Then SoftAdjModule.FlashImage(Index) = frmAdj4816.cboAdj4819_FreOffsetAdjDat.Items.Count - 1
        ' If the combo has no items, no clamp runs and any nonzero byte makes this assignment
        ' throw.
        frmAdj4816.cboAdj4819_FreOffsetAdjDat.SelectedIndex = SoftAdjModule.FlashImage(Index)

        '** 信道总数
        Index = ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 414
        ' A zero count, or one above &H80, is replaced in the image by &H10. The byte is one-based
        ' and the combo is zero-based, so &H10 selects index 15 and 1 selects index 0.
        If SoftAdjModule.FlashImage(Index) = &H0 Or SoftAdjModule.FlashImage(Index) > &H80 Then SoftAdjModule.FlashImage(Index) = &H10
        ' Any count from 1 to &H80 reaches here, so the combo needs at least 128 items for every
        ' stored value to be valid.
        frmAdj4816.cboAdj4819_ChTotalCnt.SelectedIndex = SoftAdjModule.FlashImage(Index) - 1

        '** DeNoise Modu Status
        '== 7 6 5 4 3 2 1 0
        '0   BIT
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' Reads a fixed absolute address, not one offset by ConfigFieldL/ConfigFieldCh, and
            ' uses only its low two bits, giving an index from 0 to 3.
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.SelectedIndex = (SoftAdjModule.FlashImage(&HFD70) >> 0) And &H3
        Else
            ' For every other model code, the selection is cleared and both the combo and its
            ' label are hidden, so the byte at &HFD70 is not read at all.
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.SelectedIndex = -1
            frmAdj4816.lblAdj4816_DeNoiseModuStatus.Visible = False
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.Visible = False
        End If

        '2014.4.4
        '** LCD显示排序
        '== 7 6 5 4 3 2 1 0
        '0   BIT
        frmAdj4816.cboAdj4816_LcdSort.SelectedIndex = (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 504) >> 0) And &H3

        ' The sixteen bytes &HFDB0 to &HFDBF are matched against three fixed sequences, and the
        ' first full match selects index 0, 1 or 2. One slot in each sequence is compared with
        ' ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT rather than a literal.
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' VB's And does not short-circuit, so all sixteen comparisons are evaluated even after
            ' one fails.
            If SoftAdjModule.FlashImage(&HFDB0) = 10 And SoftAdjModule.FlashImage(&HFDB1) = 11 And SoftAdjModule.FlashImage(&HFDB2) = 5 And SoftAdjModule.FlashImage(&HFDB3) = 4 And _
               SoftAdjModule.FlashImage(&HFDB4) = 9 And SoftAdjModule.FlashImage(&HFDB5) = 8 And SoftAdjModule.FlashImage(&HFDB6) = 6 And SoftAdjModule.FlashImage(&HFDB7) = 7 And _
               SoftAdjModule.FlashImage(&HFDB8) = 13 And SoftAdjModule.FlashImage(&HFDB9) = ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT And SoftAdjModule.FlashImage(&HFDBA) = 2 And SoftAdjModule.FlashImage(&HFDBB) = 3 And _
               SoftAdjModule.FlashImage(&HFDBC) = 14 And SoftAdjModule.FlashImage(&HFDBD) = 15 And SoftAdjModule.FlashImage(&HFDBE) = 1 And SoftAdjModule.FlashImage(&HFDBF) = 0 Then
                ' First sequence matched.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 0
            ElseIf SoftAdjModule.FlashImage(&HFDB0) = 10 And SoftAdjModule.FlashImage(&HFDB1) = 13 And SoftAdjModule.FlashImage(&HFDB2) = 5 And SoftAdjModule.FlashImage(&HFDB3) = 4 And _
               SoftAdjModule.FlashImage(&HFDB4) = 11 And SoftAdjModule.FlashImage(&HFDB5) = 3 And SoftAdjModule.FlashImage(&HFDB6) = 2 And SoftAdjModule.FlashImage(&HFDB7) = ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT And _
               SoftAdjModule.FlashImage(&HFDB8) = 1 And SoftAdjModule.FlashImage(&HFDB9) = 0 And SoftAdjModule.FlashImage(&HFDBA) = 14 And SoftAdjModule.FlashImage(&HFDBB) = 9 And _
               SoftAdjModule.FlashImage(&HFDBC) = 6 And SoftAdjModule.FlashImage(&HFDBD) = 7 And SoftAdjModule.FlashImage(&HFDBE) = 15 And SoftAdjModule.FlashImage(&HFDBF) = 8 Then
                ' Second sequence matched; it differs from the first from &HFDB1 onward.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 1
            ElseIf SoftAdjModule.FlashImage(&HFDB0) = 10 And SoftAdjModule.FlashImage(&HFDB1) = 13 And SoftAdjModule.FlashImage(&HFDB2) = 9 And SoftAdjModule.FlashImage(&HFDB3) = 14 And _
               SoftAdjModule.FlashImage(&HFDB4) = 11 And SoftAdjModule.FlashImage(&HFDB5) = ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT And SoftAdjModule.FlashImage(&HFDB6) = 8 And SoftAdjModule.FlashImage(&HFDB7) = 15 And _
               SoftAdjModule.FlashImage(&HFDB8) = 5 And SoftAdjModule.FlashImage(&HFDB9) = 2 And SoftAdjModule.FlashImage(&HFDBA) = 6 And SoftAdjModule.FlashImage(&HFDBB) = 1 And _
               SoftAdjModule.FlashImage(&HFDBC) = 4 And SoftAdjModule.FlashImage(&HFDBD) = 3 And SoftAdjModule.FlashImage(&HFDBE) = 7 And SoftAdjModule.FlashImage(&HFDBF) = 0 Then
                ' Third sequence matched.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 2
            Else
                ' Any other byte sequence clears the selection; nothing in the image is changed.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = -1
            End If
        End If

        '** 修改后的相关配置
        If ChannelParameters.ModelCode = "LYCG003" Then JalnovexFirmware.ApplyAdjustKeyConfig(True)
        '2013.12.26
        frmAdj4816.cboAdj4819_TxPowerTotalAdjDat.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 479)
        '-----------------------------------------------------------
        '************************************************
        '显示区段范围

        '***** Pwr_H
        Dim Pwr_H_Range_Low_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_H_Range_Low_0")
        ' All four ShowRange values are read as strings; a missing or non-numeric entry fails
        ' IsNumeric and the whole group is skipped.
        Dim Pwr_H_Range_High_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_H_Range_High_0")
        ' Second-range low bound for the high-power group.
        Dim Pwr_H_Range_Low_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_H_Range_Low_1")
        ' Second-range high bound for the high-power group.
        Dim Pwr_H_Range_High_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_H_Range_High_1")
        ' The four strings are tested together, so one bad entry leaves all four controls and the
        ' selection range unchanged.
        If (IsNumeric(Pwr_H_Range_Low_0)) And (IsNumeric(Pwr_H_Range_High_0)) And (IsNumeric(Pwr_H_Range_Low_1)) And (IsNumeric(Pwr_H_Range_High_1)) Then
            ' The numeric string is handed to SafeSetValue as is; the controls _0/_1 hold the
            ' first range and _10/_11 the second.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_0, Pwr_H_Range_Low_0)
            ' First-range high bound.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_1, Pwr_H_Range_High_0)
            ' Second-range low bound.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_10, Pwr_H_Range_Low_1)
            ' Second-range high bound.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_11, Pwr_H_Range_High_1)
            ' Passes the Values read back from the controls, not the INI strings, so
            ' ApplySelectionRange sees whatever SafeSetValue stored.
            ApplySelectionRange(&HDA02, frmAdj4816.nudAdj4819_ShowRange_0.Value, frmAdj4816.nudAdj4819_ShowRange_1.Value, frmAdj4816.nudAdj4819_ShowRange_10.Value, frmAdj4816.nudAdj4819_ShowRange_11.Value)
        End If
        '***** Pwr_M
        Dim Pwr_M_Range_Low_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_M_Range_Low_0")
        ' Middle-power group; same pattern, with controls _2/_3 and _12/_13 and address &HDA04.
        Dim Pwr_M_Range_High_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_M_Range_High_0")
        ' Second-range low bound for the middle-power group.
        Dim Pwr_M_Range_Low_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_M_Range_Low_1")
        ' Second-range high bound for the middle-power group.
        Dim Pwr_M_Range_High_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_M_Range_High_1")
        ' All four middle-power strings must be numeric, or none is applied.
        If (IsNumeric(Pwr_M_Range_Low_0)) And (IsNumeric(Pwr_M_Range_High_0)) And (IsNumeric(Pwr_M_Range_Low_1)) And (IsNumeric(Pwr_M_Range_High_1)) Then
            ' First-range low bound for the middle-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_2, Pwr_M_Range_Low_0)
            ' First-range high bound for the middle-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_3, Pwr_M_Range_High_0)
            ' Second-range low bound for the middle-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_12, Pwr_M_Range_Low_1)
            ' Second-range high bound for the middle-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_13, Pwr_M_Range_High_1)
            ' Uses the values just stored in the controls; &HDA04 continues the step of 2 from
            ' &HDA02.
            ApplySelectionRange(&HDA04, frmAdj4816.nudAdj4819_ShowRange_2.Value, frmAdj4816.nudAdj4819_ShowRange_3.Value, frmAdj4816.nudAdj4819_ShowRange_12.Value, frmAdj4816.nudAdj4819_ShowRange_13.Value)
        End If
        '***** Pwr_L
        Dim Pwr_L_Range_Low_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_L_Range_Low_0")
        ' Low-power group; controls _4/_5 and _14/_15, address &HDA06.
        Dim Pwr_L_Range_High_0 As String = IniFile.ReadIniValue("ShowRange", "Pwr_L_Range_High_0")
        ' Second-range low bound for the low-power group.
        Dim Pwr_L_Range_Low_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_L_Range_Low_1")
        ' Second-range high bound for the low-power group.
        Dim Pwr_L_Range_High_1 As String = IniFile.ReadIniValue("ShowRange", "Pwr_L_Range_High_1")
        ' All four low-power strings must be numeric, or none is applied.
        If (IsNumeric(Pwr_L_Range_Low_0)) And (IsNumeric(Pwr_L_Range_High_0)) And (IsNumeric(Pwr_L_Range_Low_1)) And (IsNumeric(Pwr_L_Range_High_1)) Then
            ' First-range low bound for the low-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_4, Pwr_L_Range_Low_0)
            ' First-range high bound for the low-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_5, Pwr_L_Range_High_0)
            ' Second-range low bound for the low-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_14, Pwr_L_Range_Low_1)
            ' Second-range high bound for the low-power group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_15, Pwr_L_Range_High_1)
            ' Passes the low-power bounds as read back from the controls.
            ApplySelectionRange(&HDA06, frmAdj4816.nudAdj4819_ShowRange_4.Value, frmAdj4816.nudAdj4819_ShowRange_5.Value, frmAdj4816.nudAdj4819_ShowRange_14.Value, frmAdj4816.nudAdj4819_ShowRange_15.Value)
        End If
        '***** Sql_Range
        Dim Sql_Range_Low_0 As String = IniFile.ReadIniValue("ShowRange", "Sql_Range_Low_0")
        ' Squelch group; controls _6/_7 and _16/_17, address &HDA08.
        Dim Sql_Range_High_0 As String = IniFile.ReadIniValue("ShowRange", "Sql_Range_High_0")
        ' Second-range low bound for the squelch group.
        Dim Sql_Range_Low_1 As String = IniFile.ReadIniValue("ShowRange", "Sql_Range_Low_1")
        ' Second-range high bound for the squelch group.
        Dim Sql_Range_High_1 As String = IniFile.ReadIniValue("ShowRange", "Sql_Range_High_1")
        ' All four squelch strings must be numeric, or none is applied.
        If (IsNumeric(Sql_Range_Low_0)) And (IsNumeric(Sql_Range_High_0)) And (IsNumeric(Sql_Range_Low_1)) And (IsNumeric(Sql_Range_High_1)) Then
            ' First-range low bound for the squelch group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_6, Sql_Range_Low_0)
            ' First-range high bound for the squelch group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_7, Sql_Range_High_0)
            ' Second-range low bound for the squelch group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_16, Sql_Range_Low_1)
            ' Second-range high bound for the squelch group.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4819_ShowRange_17, Sql_Range_High_1)
            ' Last ShowRange group; its values come from the controls set just above.
            ApplySelectionRange(&HDA08, frmAdj4816.nudAdj4819_ShowRange_6.Value, frmAdj4816.nudAdj4819_ShowRange_7.Value, frmAdj4816.nudAdj4819_ShowRange_16.Value, frmAdj4816.nudAdj4819_ShowRange_17.Value)
        End If

        '4819 输出发射功率 bit 7
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 504) And &H80) <> &H0 Then
            ' Set when bit 7 (&H80) of the byte at +504 is 1; for example, &H81 checks it and &H01
            ' does not.
            frmAdj4816.chkAdj4819_TxPower4819Output.Checked = True
        Else
            frmAdj4816.chkAdj4819_TxPower4819Output.Checked = False
        End If

        '2014.4.4
        '强制编程键切换 bit 7
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H80) <> &H0 Then
            frmAdj4816.chkAdj4819_ForcePfKeySwiCh.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForcePfKeySwiCh.Checked = False
        End If

        '2014.8.22
        '开机只按360到设置菜单 bit 6
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H40) <> &H0 Then
            ' Bit 6 (&H40) of +505.
            frmAdj4816.chkAdj4819_Use360Key.Checked = True
        Else
            frmAdj4816.chkAdj4819_Use360Key.Checked = False
        End If

        '2014.8.22
        '开机3键：菜单 bit 5
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H20) <> &H0 Then
            ' Bit 5 (&H20) of +505.
            frmAdj4816.chkAdj4819_PwrOnSk3.Checked = True
        Else
            frmAdj4816.chkAdj4819_PwrOnSk3.Checked = False
        End If

        '2014.8.27
        '检测到频点停止扫描 bit 4
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H10) <> &H0 Then
            ' Bit 4 (&H10) of +505.
            frmAdj4816.chkAdj4819_SwiChEntDetFre.Checked = True
        Else
            frmAdj4816.chkAdj4819_SwiChEntDetFre.Checked = False
        End If

        '2014.4.4
        '匹配密钥频道排序 bit 0
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H1) <> &H0 Then
            frmAdj4816.chkAdj4819_MatKeySort.Checked = True
        Else
            frmAdj4816.chkAdj4819_MatKeySort.Checked = False
        End If

        '2014.4.4
        '检测到频点自动下一个 bit 1
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H2) <> &H0 Then
            ' Bit 1 (&H02) of +506.
            frmAdj4816.chkAdj4819_DetFreAutoNext.Checked = True
        Else
            frmAdj4816.chkAdj4819_DetFreAutoNext.Checked = False
        End If

        '2014.4.4
        '根据上次编程键设置切换 bit 2
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H4) <> &H0 Then
            ' Bit 2 (&H04) of +506.
            frmAdj4816.chkAdj4819_SavePfKeySwiCh.Checked = True
        Else
            frmAdj4816.chkAdj4819_SavePfKeySwiCh.Checked = False
        End If

        '区锁住 bit 3
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H8) <> &H0 Then
            ' Bit 3 (&H08) of +506.
            frmAdj4816.chkAdj4819_SwiAnZone_1_2.Checked = True
        Else
            frmAdj4816.chkAdj4819_SwiAnZone_1_2.Checked = False
        End If
        'PTT关闭后常发 bit 4
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H10) <> &H0 Then
            ' Bit 4 (&H10) of +506.
            frmAdj4816.chkAdj4819_PttAlwaysTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_PttAlwaysTx.Checked = False
        End If
        'VHF禁发 bit 5
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H20) <> &H0 Then
            ' Bit 5 (&H20) of +506.
            frmAdj4816.chkAdj4819_ForbidVhfTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForbidVhfTx.Checked = False
        End If
        'UHF禁发 bit 6
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 506) And &H40) <> &H0 Then
            ' Bit 6 (&H40) of +506; for example, &H60 checks both this box and the one above.
            frmAdj4816.chkAdj4819_ForbidUhfTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForbidUhfTx.Checked = False
        End If

        '2015.1.6
        '配置 bit 0
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H1) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_0.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_0.Checked = False
        End If
        'AB区间自动跳段 bit 1
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H2) <> &H0 Then
            ' Bit 1 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_1.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_1.Checked = False
        End If
        'TOT常发 bit 2
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H4) <> &H0 Then
            ' Bit 2 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_2.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_2.Checked = False
        End If

        '2014.7.3
        '发射时锁定发射功率同时锁定物理信道 bit 3
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H8) <> &H0 Then
            ' Bit 3 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_3.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_3.Checked = False
        End If

        '2014.9.16
        'WX信道的某个子频道编程后应用至本信道组内的所有信道 bit 4
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H10) <> &H0 Then
            ' Bit 4 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_4.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_4.Checked = False
        End If

        '2014.11.8
        '显示"W/N"字符 bit 5
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H20) <> &H0 Then
            ' Bit 5 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_5.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_5.Checked = False
        End If

        '2014.12.25
        'WX信道的某个子频道编程后同时应用至本信道组内和本信道组外的所有信道 bit 6
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H40) <> &H0 Then
            ' Bit 6 of +507.
            frmAdj4816.chkAdj4819_Cfg3_Bit_6.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_6.Checked = False
        End If
        ' Bit 7 of +507; for example, &H81 checks _0 and _7 only.
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 507) And &H80) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_7.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_7.Checked = False
        End If

        '** RX SENSE 使用此参数组
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 502) And &HF) = &H5 Then
            frmAdj4816.chkAdj4819_RxSense_UseThisSet.Checked = True
        Else
            frmAdj4816.chkAdj4819_RxSense_UseThisSet.Checked = False
        End If

        '** IN POWER OUT 使用此参数组
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 502) And &HF0) = &H50 Then
            ' Compares the masked high nibble with &H50, so any value other than 5 in bits 7-4
            ' leaves the box unchecked.
            frmAdj4816.chkAdj4819_InPwrOut_UseThisSet.Checked = True
        Else
            frmAdj4816.chkAdj4819_InPwrOut_UseThisSet.Checked = False
        End If

        '2014.7.12
        '信令呼叫时间选择 bit 3
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H8) <> &H0 Then
            ' Bit 3 (&H08) of +505, the same byte as the flags above.
            frmAdj4816.chkAdj4819_LongPreShortTime.Checked = True
        Else
            frmAdj4816.chkAdj4819_LongPreShortTime.Checked = False
        End If

        '发射关背光 bit 2
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H4) <> &H0 Then
            ' Bit 2 (&H04) of +505.
            frmAdj4816.chkAdj4816_TxCloseLamp.Checked = True
        Else
            frmAdj4816.chkAdj4816_TxCloseLamp.Checked = False
        End If

        'AF&PWR REV设置 bit 1
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H2) <> &H0 Then
            ' Bit 1 (&H02) of +505.
            frmAdj4816.chkAdj4816_AfPwrRevCtl.Checked = True
        Else
            frmAdj4816.chkAdj4816_AfPwrRevCtl.Checked = False
        End If

        '2014.4.4
        '有一键调整的去噪调谐 bit 0
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' For the LYCG003 model code, bit 0 of +505 is not read and the box is only hidden, so
            ' it keeps its previous Checked state.
            frmAdj4816.chkAdj4819_HaveDeNoiseModu.Visible = False
        Else
            ' Bit 0 (&H01) of +505 for every other model code.
            If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 505) And &H1) <> &H0 Then
                frmAdj4816.chkAdj4819_HaveDeNoiseModu.Checked = True
            Else
                frmAdj4816.chkAdj4819_HaveDeNoiseModu.Checked = False
            End If
        End If

        '**  频偏  使能
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 476) = &H59 Then
            frmAdj4816.chkAdj4819_FreOffsetAdjEnable.Checked = True
        Else
            frmAdj4816.chkAdj4819_FreOffsetAdjEnable.Checked = False
        End If
        '**  发射功率  使能
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 478) = &H95 Then
            ' Likewise, only &H95 at +478 checks this box. It enables the value whose byte at +479
            ' was loaded into the combo earlier.
            frmAdj4816.chkAdj4819_TxPowerTotalAdjEnable.Checked = True
        Else
            frmAdj4816.chkAdj4819_TxPowerTotalAdjEnable.Checked = False
        End If

        '2014.6.18
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' Two bytes just below ConfigFieldE are shown as hex through RadioMain.ToHexByte, with
            ' the byte at -7 printed first.
            frmAdj4816.txtAdj4819_CompanyId.Text = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7)) + RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6))
            ' Assigning the byte to Text relies on VB's implicit number-to-string conversion; the
            ' byte is read from a fixed absolute address.
            frmAdj4816.cboCompanyIdSel.Text = SoftAdjModule.FlashImage(&HFD8E)
        End If
        ' Builds one line from the same two bytes plus two more at ConfigFieldE + 1 and
        ' ConfigFieldE, with the +1 byte printed first.
        If ChannelParameters.ModelCode = "LYCG003" Then frmAdj4816.txtAdj4819_SoftId.Text = "CM:" + RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7)) + RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6)) + "    UID:" + RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1)) + RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE))

        '2015.1.22
        Call InitPowerTables()

        '2014.9.23
        Dim chec_sum As Integer = &H5A
        ' Temp runs 1 to 53, so the byte at +512 itself is not included in its own sum.
        For Temp = 1 To 53
            chec_sum = chec_sum + SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 512 + Temp)
        Next
        ' The low four bits of +513 select the battery entry; bits 7-6 of the same byte, tested
        ' below, choose between the two groups.
        Dim CheckCurrentBat As Byte = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 512 + 1) And &HF

        ' All six radio buttons are cleared first, so a checksum mismatch or an unrecognised value
        ' leaves none of them selected.
        frmAdj4816.radAdj4819_BatCfg_0.Checked = False
        frmAdj4816.radAdj4819_BatCfg_16.Checked = False
        frmAdj4816.radAdj4819_BatCfg_17.Checked = False
        frmAdj4816.radAdj4819_BatCfg_18.Checked = False
        frmAdj4816.radAdj4819_BatCfg_19.Checked = False
        frmAdj4816.radAdj4819_BatCfg_20.Checked = False

        'Sub Bat Sel-- Main Bat Sel
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 512 + 0) = chec_sum Mod 256 Then
            ' Bits 7-6 equal to 00 select the first group, where only entry 0 is shown.
            If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 512 + 1) And &HC0) = 0 Then
                'Sub-0
                If (CheckCurrentBat = 0) Then frmAdj4816.radAdj4819_BatCfg_0.Checked = True
            ElseIf (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 512 + 1) And &HC0) = (1 * &H40) Then
                'Main-0~4
                If (CheckCurrentBat = 0) Then frmAdj4816.radAdj4819_BatCfg_16.Checked = True
                ' Low nibble 1 maps to BatCfg_17; nibbles 5 to 15 match none of these lines.
                If (CheckCurrentBat = 1) Then frmAdj4816.radAdj4819_BatCfg_17.Checked = True
                ' Low nibble 2 maps to BatCfg_18.
                If (CheckCurrentBat = 2) Then frmAdj4816.radAdj4819_BatCfg_18.Checked = True
                ' Low nibble 3 maps to BatCfg_19.
                If (CheckCurrentBat = 3) Then frmAdj4816.radAdj4819_BatCfg_19.Checked = True
                ' Low nibble 4 maps to BatCfg_20.
                If (CheckCurrentBat = 4) Then frmAdj4816.radAdj4819_BatCfg_20.Checked = True
            End If
        End If
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        'This code for 2A00.
        If ChannelParameters.ModelCode <> "LYCG003" Then
            ' Index now holds a register number, not a base offset; the array element is Index -
            ' &H2A01.
            For Index = &H2A01 To &H2ACC
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2AXX(Index - &H2A01).Maximum) + 1 > 0 Then
                    ' Same address formula as the assignment below, so the check and the repair
                    ' act on the same byte.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2AXX(Index - &H2A01).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2AXX(Index - &H2A01).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2AXX(Index - &H2A01), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2B01 to &H2B33; element Index - &H2B01.
            For Index = &H2B01 To &H2B33
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2BXX(Index - &H2B01).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2B01 block, with the same limit of Maximum + 1.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2BXX(Index - &H2B01).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2BXX(Index - &H2B01).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2BXX(Index - &H2B01), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2B67 to &H2BCC, filled from the array named 2CXX.
            For Index = &H2B67 To &H2BCC
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2CXX(Index - &H2B67).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2B67 block.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2CXX(Index - &H2B67).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2CXX(Index - &H2B67).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2CXX(Index - &H2B67), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2AEA to &H2AF4, which lie between the ranges of the first two loops.
            For Index = &H2AEA To &H2AF4
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2D0_2D10(Index - &H2AEA).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2AEA block.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2D0_2D10(Index - &H2AEA).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2D0_2D10(Index - &H2AEA).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2D0_2D10(Index - &H2AEA), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2AF5 to &H2AFF, directly after the previous range.
            For Index = &H2AF5 To &H2AFF
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2NXX(Index - &H2AF5).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2AF5 block.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2NXX(Index - &H2AF5).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2NXX(Index - &H2AF5).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2NXX(Index - &H2AF5), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2BEA to &H2BF4.
            For Index = &H2BEA To &H2BF4
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2FXX(Index - &H2BEA).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2BEA block.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2FXX(Index - &H2BEA).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2FXX(Index - &H2BEA).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2FXX(Index - &H2BEA), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next

            ' Registers &H2BF5 to &H2BFF, the last range.
            For Index = &H2BF5 To &H2BFF
                '2013.12.18-检查写入数值是否大于EEP数值
                If Convert.ToInt32(nudAdj4816_2GXX(Index - &H2BF5).Maximum) + 1 > 0 Then
                    ' Clamp test for the &H2BF5 block.
                    If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) >= Convert.ToInt32(nudAdj4816_2GXX(Index - &H2BF5).Maximum) + 1 Then
                        '使用默认值
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR) = Convert.ToInt32(nudAdj4816_2GXX(Index - &H2BF5).Maximum) + 1 - 1
                    End If
                    ' Shows the byte after the clamp.
                    frmAdj4816.SafeSetValue(nudAdj4816_2GXX(Index - &H2BF5), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + Index - ADJ_2A00_FIR_ADDR))
                End If
            Next


            ' These three checkboxes use exact-match flags: only &H5A at ConfigFieldL + &HD3, &HD8
            ' or &HD6 checks them.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD3) = &H5A Then frmAdj4816.chkAdj4816_7.Checked = True Else frmAdj4816.chkAdj4816_7.Checked = False
            ' Exact &H5A at +&HD8.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD8) = &H5A Then frmAdj4816.chkAdj4816_8.Checked = True Else frmAdj4816.chkAdj4816_8.Checked = False
            ' Exact &H5A at +&HD6.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD6) = &H5A Then frmAdj4816.chkAdj4816_9.Checked = True Else frmAdj4816.chkAdj4816_9.Checked = False
            ' From here, offsets are from ConfigFieldL alone, without ConfigFieldCh. A zero byte,
            ' or one greater than Maximum + 1, is replaced in the image by a fixed value, 8 here;
            ' a byte equal to Maximum + 1 passes this test unchanged.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD4) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD4) > Convert.ToInt32(frmAdj4816.nudAdj4816_0D4.Maximum) + 1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD4) = 8
            ' Shows the byte at +&HD4 after any replacement.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0D4, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD4))
            ' Same rule as +&HD4, with 9 as the replacement value.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD5) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD5) > Convert.ToInt32(frmAdj4816.nudAdj4816_0D5.Maximum) + 1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD5) = 9
            ' Shows the byte at +&HD5 after any replacement.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0D5, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD5))
            ' Same replacement rule, with 8 as the replacement value.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDF) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDF) > Convert.ToInt32(frmAdj4816.nudAdj4816_0DF.Maximum) + 1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDF) = 8
            ' Unlike its neighbours, +&HDF is shown only when it is below Maximum + 1. A byte
            ' equal to Maximum + 1 displays as 0 but stays unchanged in the image.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDF) < Convert.ToInt32(frmAdj4816.nudAdj4816_0DF.Maximum) + 1 Then
                frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DF, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDF))
            Else
                ' Shows 0 for the byte that equals Maximum + 1.
                frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DF, 0)
            End If
            ' Same rule as +&HD4, with 9 as the replacement value.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE0) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE0) > Convert.ToInt32(frmAdj4816.nudAdj4816_0E0.Maximum) + 1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE0) = 9
            ' Shows the byte at +&HE0 after any replacement.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E0, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE0))
            ' Same rule as +&HD4, with 47 as the replacement value.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD7) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD7) > Convert.ToInt32(frmAdj4816.nudAdj4816_0D7.Maximum) + 1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD7) = 47
            ' Shows the byte at +&HD7 after any replacement.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0D7, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HD7))

            ' These bytes are stored four times the displayed value. The limit is (Maximum + 1) *
            ' 4, the replacement is given as value * 4, and the display divides with \ 4. For
            ' example, 0 becomes 232 and shows 58, while 157 shows 39 and the remainder is
            ' dropped.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDA) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDA) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0DA.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDA) = 58 * 4
            ' Integer division by 4 gives the displayed value.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DA, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDA) \ 4)
            ' Same times-four scheme, with a default of 37 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDB) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDB) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0DB.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDB) = 37 * 4
            ' Shows the byte at +&HDB divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DB, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDB) \ 4)
            ' Same times-four scheme, with a default of 32 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDC) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDC) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0DC.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDC) = 32 * 4
            ' Shows the byte at +&HDC divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DC, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDC) \ 4)
            ' Same times-four scheme, with a default of 20 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDD) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDD) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0DD.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDD) = 20 * 4
            ' Shows the byte at +&HDD divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0DD, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HDD) \ 4)

            ' Second times-four group, with a default of 31 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE1) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE1) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0E1.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE1) = 31 * 4
            ' Shows the byte at +&HE1 divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E1, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE1) \ 4)
            ' Same scheme, with a default of 21 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE2) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE2) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0E2.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE2) = 21 * 4
            ' Shows the byte at +&HE2 divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E2, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE2) \ 4)
            ' Same scheme, with a default of 20 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE3) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE3) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0E3.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE3) = 20 * 4
            ' Shows the byte at +&HE3 divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E3, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE3) \ 4)
            ' Same scheme, with a default of 10 * 4.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE4) = &H0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE4) > (Convert.ToInt32(frmAdj4816.nudAdj4816_0E4.Maximum) + 1) * 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE4) = 10 * 4
            ' Shows the byte at +&HE4 divided by 4.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E4, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE4) \ 4)

            ' Each byte from +&HE5 to +&HE8 splits into two nibbles: \ 16 gives the high four bits
            ' for the _H control. For example, &H3C shows 3 here and 12 on the matching _L
            ' control.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E5_H, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE5) \ 16)
            ' High nibble of +&HE6.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E6_H, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE6) \ 16)
            ' High nibble of +&HE7.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E7_H, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE7) \ 16)
            ' High nibble of +&HE8.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E8_H, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE8) \ 16)

            ' And &HF gives the low four bits for the _L control. No range check or write-back is
            ' done for these bytes.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E5_L, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE5) And &HF)
            ' Low nibble of +&HE6.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E6_L, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE6) And &HF)
            ' Low nibble of +&HE7.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E7_L, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE7) And &HF)
            ' Low nibble of +&HE8.
            frmAdj4816.SafeSetValue(frmAdj4816.nudAdj4816_0E8_L, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + &HE8) And &HF)
        End If
        '-----------------------------------------------------------
        MultiMain.DecrementOptMask()
        ' Reached only when no error occurred; the decrement just above balances the increment
        ' made at the start of the load.
        Return True
' Reached by On Error GoTo from any failing statement after the handler was installed.
ErrorHandler: '  自定义错误处理程序。
        '-----------------------------------------------------------
        MultiMain.DecrementOptMask()
        ' Reports the failure by a fixed tag string, so every error in this load gives the same
        ' message.
        ErrorHint.ShowErrorHint("modAdj4816->Adj4816FetchConfig")
        ' Tells the caller the load did not finish; values already shown and bytes already
        ' repaired stay as they are.
        Return False
    End Function


End Module
