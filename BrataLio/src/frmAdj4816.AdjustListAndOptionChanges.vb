' Turns edits on the form's adjustment combo boxes and radio buttons into bytes of the shared
' gbytMcuFlash image. Every control carries an integer code in its Tag. The handlers read that
' code, choose a case by range, and work out a byte offset from giADJMOMDE_ADDR_START,
' giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR or giSETMOMDE_ADDR_START. Most cases store the
' selected index directly, and some pack it into a bit field or nibble. Other cases click a
' button, call a range or on-line adjustment routine, or write an INI entry instead. Both handlers
' return at once while giPcProgramOptMask is nonzero, so the image is left alone during that time.
Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves the whole list of combo boxes. It tells them apart only by the sender's
    ''' Tag, so a new combo must be added to this Handles list and given a Tag inside one of the
    ''' cases below, or its changes do nothing. Assigning SelectedIndex to a listed combo inside
    ''' this method raises SelectedIndexChanged again. That call re-enters this handler before the
    ''' outer call finishes.
    ''' </summary>
    Private Sub cboAdj4816_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        cboAdj4816_2A65.SelectedIndexChanged, cboAdj4816_2A64.SelectedIndexChanged, cboAdj4816_2A63.SelectedIndexChanged, cboAdj4816_2A62.SelectedIndexChanged, cboAdj4816_2A61.SelectedIndexChanged, _
        cboAdj4816_2A60.SelectedIndexChanged, cboAdj4816_2A5F.SelectedIndexChanged, cboAdj4816_2A5E.SelectedIndexChanged, cboAdj4816_2A5D.SelectedIndexChanged, cboAdj4816_2A32.SelectedIndexChanged, _
        cboAdj4816_2A31.SelectedIndexChanged, cboAdj4816_2A30.SelectedIndexChanged, cboAdj4816_2A2F.SelectedIndexChanged, cboAdj4816_2A2E.SelectedIndexChanged, cboAdj4816_2A2D.SelectedIndexChanged, _
        cboAdj4816_2A2C.SelectedIndexChanged, cboAdj4816_2A2B.SelectedIndexChanged, cboAdj4816_2A2A.SelectedIndexChanged, cboAdj4816_2A5C.SelectedIndexChanged, cboAdj4816_2A29.SelectedIndexChanged, _
        cboAdj4816_2A5B.SelectedIndexChanged, cboAdj4816_2A5A.SelectedIndexChanged, cboAdj4816_2A59.SelectedIndexChanged, cboAdj4816_2A58.SelectedIndexChanged, cboAdj4816_2A57.SelectedIndexChanged, _
        cboAdj4816_2A56.SelectedIndexChanged, cboAdj4816_2A55.SelectedIndexChanged, cboAdj4816_2A54.SelectedIndexChanged, cboAdj4816_2A53.SelectedIndexChanged, cboAdj4816_2A28.SelectedIndexChanged, _
        cboAdj4816_2A27.SelectedIndexChanged, cboAdj4816_2A26.SelectedIndexChanged, cboAdj4816_2A25.SelectedIndexChanged, cboAdj4816_2A24.SelectedIndexChanged, cboAdj4816_2A23.SelectedIndexChanged, _
        cboAdj4816_2A22.SelectedIndexChanged, cboAdj4816_2A21.SelectedIndexChanged, cboAdj4816_2A20.SelectedIndexChanged, cboAdj4816_2A52.SelectedIndexChanged, cboAdj4816_2A1F.SelectedIndexChanged, _
        cboAdj4816_2A51.SelectedIndexChanged, cboAdj4816_2A50.SelectedIndexChanged, cboAdj4816_2A4F.SelectedIndexChanged, cboAdj4816_2A4E.SelectedIndexChanged, cboAdj4816_2A4D.SelectedIndexChanged, _
        cboAdj4816_2A4C.SelectedIndexChanged, cboAdj4816_2A4B.SelectedIndexChanged, cboAdj4816_2A4A.SelectedIndexChanged, cboAdj4816_2A49.SelectedIndexChanged, cboAdj4816_2A1E.SelectedIndexChanged, _
        cboAdj4816_2A1D.SelectedIndexChanged, cboAdj4816_2A1C.SelectedIndexChanged, cboAdj4816_2A1B.SelectedIndexChanged, cboAdj4816_2A1A.SelectedIndexChanged, cboAdj4816_2A19.SelectedIndexChanged, _
        cboAdj4816_2A18.SelectedIndexChanged, cboAdj4816_2A17.SelectedIndexChanged, cboAdj4816_2A16.SelectedIndexChanged, cboAdj4816_2A48.SelectedIndexChanged, cboAdj4816_2A15.SelectedIndexChanged, _
        cboAdj4816_2A47.SelectedIndexChanged, cboAdj4816_2A46.SelectedIndexChanged, cboAdj4816_2A45.SelectedIndexChanged, cboAdj4816_2A44.SelectedIndexChanged, cboAdj4816_2A43.SelectedIndexChanged, _
        cboAdj4816_2A42.SelectedIndexChanged, cboAdj4816_2A41.SelectedIndexChanged, cboAdj4816_2A40.SelectedIndexChanged, cboAdj4816_2A3F.SelectedIndexChanged, cboAdj4816_2A14.SelectedIndexChanged, _
        cboAdj4816_2A13.SelectedIndexChanged, cboAdj4816_2A12.SelectedIndexChanged, cboAdj4816_2A11.SelectedIndexChanged, cboAdj4816_2A10.SelectedIndexChanged, cboAdj4816_2A0F.SelectedIndexChanged, _
        cboAdj4816_2A0E.SelectedIndexChanged, cboAdj4816_2A0D.SelectedIndexChanged, cboAdj4816_2A0C.SelectedIndexChanged, cboAdj4816_2A3E.SelectedIndexChanged, cboAdj4816_2A0B.SelectedIndexChanged, _
        cboAdj4816_2A3D.SelectedIndexChanged, cboAdj4816_2A3C.SelectedIndexChanged, cboAdj4816_2A3B.SelectedIndexChanged, cboAdj4816_2A3A.SelectedIndexChanged, cboAdj4816_2A39.SelectedIndexChanged, _
        cboAdj4816_2A38.SelectedIndexChanged, cboAdj4816_2A37.SelectedIndexChanged, cboAdj4816_2A36.SelectedIndexChanged, cboAdj4816_2A35.SelectedIndexChanged, cboAdj4816_2A0A.SelectedIndexChanged, _
        cboAdj4816_2A09.SelectedIndexChanged, cboAdj4816_2A08.SelectedIndexChanged, cboAdj4816_2A07.SelectedIndexChanged, cboAdj4816_2A06.SelectedIndexChanged, cboAdj4816_2A05.SelectedIndexChanged, _
        cboAdj4816_2A04.SelectedIndexChanged, cboAdj4816_2A03.SelectedIndexChanged, cboAdj4816_2A02.SelectedIndexChanged, cboAdj4816_2A34.SelectedIndexChanged, cboAdj4816_2A01.SelectedIndexChanged, _
        cboAdj4816_2A98.SelectedIndexChanged, cboAdj4816_2A97.SelectedIndexChanged, cboAdj4816_2A96.SelectedIndexChanged, cboAdj4816_2A95.SelectedIndexChanged, cboAdj4816_2A94.SelectedIndexChanged, _
        cboAdj4816_2A93.SelectedIndexChanged, cboAdj4816_2A92.SelectedIndexChanged, cboAdj4816_2A91.SelectedIndexChanged, cboAdj4816_2A90.SelectedIndexChanged, cboAdj4816_2ACB.SelectedIndexChanged, _
        cboAdj4816_2ACA.SelectedIndexChanged, cboAdj4816_2AC9.SelectedIndexChanged, cboAdj4816_2AC8.SelectedIndexChanged, cboAdj4816_2AC7.SelectedIndexChanged, cboAdj4816_2AC6.SelectedIndexChanged, _
        cboAdj4816_2AC5.SelectedIndexChanged, cboAdj4816_2AC4.SelectedIndexChanged, cboAdj4816_2AC3.SelectedIndexChanged, cboAdj4816_2A8F.SelectedIndexChanged, cboAdj4816_2AC2.SelectedIndexChanged, _
        cboAdj4816_2A8E.SelectedIndexChanged, cboAdj4816_2A8D.SelectedIndexChanged, cboAdj4816_2A8C.SelectedIndexChanged, cboAdj4816_2A8B.SelectedIndexChanged, cboAdj4816_2A8A.SelectedIndexChanged, _
        cboAdj4816_2A89.SelectedIndexChanged, cboAdj4816_2A88.SelectedIndexChanged, cboAdj4816_2A87.SelectedIndexChanged, cboAdj4816_2A86.SelectedIndexChanged, cboAdj4816_2AC1.SelectedIndexChanged, _
        cboAdj4816_2AC0.SelectedIndexChanged, cboAdj4816_2ABF.SelectedIndexChanged, cboAdj4816_2ABE.SelectedIndexChanged, cboAdj4816_2ABD.SelectedIndexChanged, cboAdj4816_2ABC.SelectedIndexChanged, _
        cboAdj4816_2ABB.SelectedIndexChanged, cboAdj4816_2ABA.SelectedIndexChanged, cboAdj4816_2AB9.SelectedIndexChanged, cboAdj4816_2A85.SelectedIndexChanged, cboAdj4816_2AB8.SelectedIndexChanged, _
        cboAdj4816_2A84.SelectedIndexChanged, cboAdj4816_2A83.SelectedIndexChanged, cboAdj4816_2A82.SelectedIndexChanged, cboAdj4816_2A81.SelectedIndexChanged, cboAdj4816_2A80.SelectedIndexChanged, _
        cboAdj4816_2A7F.SelectedIndexChanged, cboAdj4816_2A7E.SelectedIndexChanged, cboAdj4816_2A7D.SelectedIndexChanged, cboAdj4816_2A7C.SelectedIndexChanged, cboAdj4816_2AB7.SelectedIndexChanged, _
        cboAdj4816_2AB6.SelectedIndexChanged, cboAdj4816_2AB5.SelectedIndexChanged, cboAdj4816_2AB4.SelectedIndexChanged, cboAdj4816_2AB3.SelectedIndexChanged, cboAdj4816_2AB2.SelectedIndexChanged, _
        cboAdj4816_2AB1.SelectedIndexChanged, cboAdj4816_2AB0.SelectedIndexChanged, cboAdj4816_2AAF.SelectedIndexChanged, cboAdj4816_2A7B.SelectedIndexChanged, cboAdj4816_2AAE.SelectedIndexChanged, _
        cboAdj4816_2A7A.SelectedIndexChanged, cboAdj4816_2A79.SelectedIndexChanged, cboAdj4816_2A78.SelectedIndexChanged, cboAdj4816_2A77.SelectedIndexChanged, cboAdj4816_2A76.SelectedIndexChanged, _
        cboAdj4816_2A75.SelectedIndexChanged, cboAdj4816_2A74.SelectedIndexChanged, cboAdj4816_2A73.SelectedIndexChanged, cboAdj4816_2A72.SelectedIndexChanged, cboAdj4816_2AAD.SelectedIndexChanged, _
        cboAdj4816_2AAC.SelectedIndexChanged, cboAdj4816_2AAB.SelectedIndexChanged, cboAdj4816_2AAA.SelectedIndexChanged, cboAdj4816_2AA9.SelectedIndexChanged, cboAdj4816_2AA8.SelectedIndexChanged, _
        cboAdj4816_2AA7.SelectedIndexChanged, cboAdj4816_2AA6.SelectedIndexChanged, cboAdj4816_2AA5.SelectedIndexChanged, cboAdj4816_2A71.SelectedIndexChanged, cboAdj4816_2AA4.SelectedIndexChanged, _
        cboAdj4816_2A70.SelectedIndexChanged, cboAdj4816_2A6F.SelectedIndexChanged, cboAdj4816_2A6E.SelectedIndexChanged, cboAdj4816_2A6D.SelectedIndexChanged, cboAdj4816_2A6C.SelectedIndexChanged, _
        cboAdj4816_2A6B.SelectedIndexChanged, cboAdj4816_2A6A.SelectedIndexChanged, cboAdj4816_2A69.SelectedIndexChanged, cboAdj4816_2A68.SelectedIndexChanged, cboAdj4816_2AA3.SelectedIndexChanged, _
        cboAdj4816_2AA2.SelectedIndexChanged, cboAdj4816_2AA1.SelectedIndexChanged, cboAdj4816_2AA0.SelectedIndexChanged, cboAdj4816_2A9F.SelectedIndexChanged, cboAdj4816_2A9E.SelectedIndexChanged, _
        cboAdj4816_2A9D.SelectedIndexChanged, cboAdj4816_2A9C.SelectedIndexChanged, cboAdj4816_2A9B.SelectedIndexChanged, cboAdj4816_2A67.SelectedIndexChanged, cboAdj4816_2A9A.SelectedIndexChanged, _
        cboAdj4816_2AFF.SelectedIndexChanged, cboAdj4816_2AFE.SelectedIndexChanged, cboAdj4816_2AFD.SelectedIndexChanged, cboAdj4816_2AFC.SelectedIndexChanged, cboAdj4816_2AFB.SelectedIndexChanged, _
        cboAdj4816_2AFA.SelectedIndexChanged, cboAdj4816_2AF9.SelectedIndexChanged, cboAdj4816_2AF8.SelectedIndexChanged, cboAdj4816_2AF7.SelectedIndexChanged, cboAdj4816_2AF4.SelectedIndexChanged, _
        cboAdj4816_2AF3.SelectedIndexChanged, cboAdj4816_2AF2.SelectedIndexChanged, cboAdj4816_2AF1.SelectedIndexChanged, cboAdj4816_2AF0.SelectedIndexChanged, cboAdj4816_2AEF.SelectedIndexChanged, _
        cboAdj4816_2AEE.SelectedIndexChanged, cboAdj4816_2AED.SelectedIndexChanged, cboAdj4816_2AEC.SelectedIndexChanged, cboAdj4816_2AF6.SelectedIndexChanged, cboAdj4816_2AEB.SelectedIndexChanged, _
        cboAdj4816_2B01.SelectedIndexChanged, cboAdj4816_2B02.SelectedIndexChanged, cboAdj4816_2B03.SelectedIndexChanged, cboAdj4816_2B04.SelectedIndexChanged, cboAdj4816_2B05.SelectedIndexChanged, _
        cboAdj4816_2B06.SelectedIndexChanged, cboAdj4816_2B07.SelectedIndexChanged, cboAdj4816_2B08.SelectedIndexChanged, cboAdj4816_2B09.SelectedIndexChanged, cboAdj4816_2B0A.SelectedIndexChanged, _
        cboAdj4816_2B0B.SelectedIndexChanged, cboAdj4816_2B0C.SelectedIndexChanged, cboAdj4816_2B0D.SelectedIndexChanged, cboAdj4816_2B0E.SelectedIndexChanged, cboAdj4816_2B0F.SelectedIndexChanged, _
        cboAdj4816_2B10.SelectedIndexChanged, cboAdj4816_2B11.SelectedIndexChanged, cboAdj4816_2B12.SelectedIndexChanged, cboAdj4816_2B13.SelectedIndexChanged, cboAdj4816_2B14.SelectedIndexChanged, _
        cboAdj4816_2B15.SelectedIndexChanged, cboAdj4816_2B16.SelectedIndexChanged, cboAdj4816_2B17.SelectedIndexChanged, cboAdj4816_2B18.SelectedIndexChanged, cboAdj4816_2B19.SelectedIndexChanged, _
        cboAdj4816_2B1A.SelectedIndexChanged, cboAdj4816_2B1B.SelectedIndexChanged, cboAdj4816_2B1C.SelectedIndexChanged, cboAdj4816_2B1D.SelectedIndexChanged, cboAdj4816_2B1E.SelectedIndexChanged, _
        cboAdj4816_2B1F.SelectedIndexChanged, cboAdj4816_2B20.SelectedIndexChanged, cboAdj4816_2B21.SelectedIndexChanged, cboAdj4816_2B22.SelectedIndexChanged, cboAdj4816_2B23.SelectedIndexChanged, _
        cboAdj4816_2B24.SelectedIndexChanged, cboAdj4816_2B25.SelectedIndexChanged, cboAdj4816_2B26.SelectedIndexChanged, cboAdj4816_2B27.SelectedIndexChanged, cboAdj4816_2B28.SelectedIndexChanged, _
        cboAdj4816_2B29.SelectedIndexChanged, cboAdj4816_2B2A.SelectedIndexChanged, cboAdj4816_2B2B.SelectedIndexChanged, cboAdj4816_2B2C.SelectedIndexChanged, cboAdj4816_2B2D.SelectedIndexChanged, _
        cboAdj4816_2B2E.SelectedIndexChanged, cboAdj4816_2B2F.SelectedIndexChanged, cboAdj4816_2B32.SelectedIndexChanged, cboAdj4816_2B30.SelectedIndexChanged, cboAdj4816_2B31.SelectedIndexChanged, _
        cboAdj4816_2B9A.SelectedIndexChanged, cboAdj4816_2B67.SelectedIndexChanged, cboAdj4816_2B9B.SelectedIndexChanged, cboAdj4816_2B95.SelectedIndexChanged, cboAdj4816_2B94.SelectedIndexChanged, _
        cboAdj4816_2B71.SelectedIndexChanged, cboAdj4816_2B93.SelectedIndexChanged, cboAdj4816_2BA5.SelectedIndexChanged, cboAdj4816_2B92.SelectedIndexChanged, cboAdj4816_2BA6.SelectedIndexChanged, _
        cboAdj4816_2B91.SelectedIndexChanged, cboAdj4816_2BA7.SelectedIndexChanged, cboAdj4816_2B90.SelectedIndexChanged, cboAdj4816_2BA8.SelectedIndexChanged, cboAdj4816_2BCB.SelectedIndexChanged, _
        cboAdj4816_2BA9.SelectedIndexChanged, cboAdj4816_2BCA.SelectedIndexChanged, cboAdj4816_2BAA.SelectedIndexChanged, cboAdj4816_2BC9.SelectedIndexChanged, cboAdj4816_2BAB.SelectedIndexChanged, _
        cboAdj4816_2BC8.SelectedIndexChanged, cboAdj4816_2BAC.SelectedIndexChanged, cboAdj4816_2BC7.SelectedIndexChanged, cboAdj4816_2BAD.SelectedIndexChanged, cboAdj4816_2BC6.SelectedIndexChanged, _
        cboAdj4816_2B72.SelectedIndexChanged, cboAdj4816_2BC5.SelectedIndexChanged, cboAdj4816_2B73.SelectedIndexChanged, cboAdj4816_2BC4.SelectedIndexChanged, cboAdj4816_2B74.SelectedIndexChanged, _
        cboAdj4816_2BC3.SelectedIndexChanged, cboAdj4816_2B75.SelectedIndexChanged, cboAdj4816_2B8F.SelectedIndexChanged, cboAdj4816_2B76.SelectedIndexChanged, cboAdj4816_2B77.SelectedIndexChanged, _
        cboAdj4816_2BC2.SelectedIndexChanged, cboAdj4816_2B78.SelectedIndexChanged, cboAdj4816_2B79.SelectedIndexChanged, cboAdj4816_2B8E.SelectedIndexChanged, cboAdj4816_2B7A.SelectedIndexChanged, _
        cboAdj4816_2B8D.SelectedIndexChanged, cboAdj4816_2B8C.SelectedIndexChanged, cboAdj4816_2B8B.SelectedIndexChanged, cboAdj4816_2B8A.SelectedIndexChanged, cboAdj4816_2B89.SelectedIndexChanged, _
        cboAdj4816_2B88.SelectedIndexChanged, cboAdj4816_2B87.SelectedIndexChanged, cboAdj4816_2B86.SelectedIndexChanged, cboAdj4816_2BC1.SelectedIndexChanged, cboAdj4816_2BC0.SelectedIndexChanged, _
        cboAdj4816_2BBF.SelectedIndexChanged, cboAdj4816_2BAE.SelectedIndexChanged, cboAdj4816_2BBE.SelectedIndexChanged, cboAdj4816_2BBD.SelectedIndexChanged, cboAdj4816_2B7B.SelectedIndexChanged, _
        cboAdj4816_2BBC.SelectedIndexChanged, cboAdj4816_2BAF.SelectedIndexChanged, cboAdj4816_2BBB.SelectedIndexChanged, cboAdj4816_2BB0.SelectedIndexChanged, cboAdj4816_2BBA.SelectedIndexChanged, _
        cboAdj4816_2BB1.SelectedIndexChanged, cboAdj4816_2BB9.SelectedIndexChanged, cboAdj4816_2BB2.SelectedIndexChanged, cboAdj4816_2B85.SelectedIndexChanged, cboAdj4816_2BB3.SelectedIndexChanged, _
        cboAdj4816_2BB4.SelectedIndexChanged, cboAdj4816_2BB8.SelectedIndexChanged, cboAdj4816_2BB5.SelectedIndexChanged, cboAdj4816_2BB6.SelectedIndexChanged, cboAdj4816_2B84.SelectedIndexChanged, _
        cboAdj4816_2BB7.SelectedIndexChanged, cboAdj4816_2B83.SelectedIndexChanged, cboAdj4816_2B7C.SelectedIndexChanged, cboAdj4816_2B82.SelectedIndexChanged, cboAdj4816_2B7D.SelectedIndexChanged, _
        cboAdj4816_2B81.SelectedIndexChanged, cboAdj4816_2B7E.SelectedIndexChanged, cboAdj4816_2B80.SelectedIndexChanged, cboAdj4816_2B7F.SelectedIndexChanged, cboAdj4816_2BFF.SelectedIndexChanged, _
        cboAdj4816_2BFE.SelectedIndexChanged, cboAdj4816_2BFD.SelectedIndexChanged, cboAdj4816_2BFC.SelectedIndexChanged, cboAdj4816_2BFB.SelectedIndexChanged, cboAdj4816_2BFA.SelectedIndexChanged, _
        cboAdj4816_2BF9.SelectedIndexChanged, cboAdj4816_2BF8.SelectedIndexChanged, cboAdj4816_2BF7.SelectedIndexChanged, cboAdj4816_2BF4.SelectedIndexChanged, cboAdj4816_2BF3.SelectedIndexChanged, _
        cboAdj4816_2BF2.SelectedIndexChanged, cboAdj4816_2BF1.SelectedIndexChanged, cboAdj4816_2BF0.SelectedIndexChanged, cboAdj4816_2BEF.SelectedIndexChanged, cboAdj4816_2BEE.SelectedIndexChanged, _
        cboAdj4816_2BED.SelectedIndexChanged, cboAdj4816_2BEC.SelectedIndexChanged, cboAdj4816_2BF6.SelectedIndexChanged, cboAdj4816_2BEB.SelectedIndexChanged, cboAdj4816_2BEA.SelectedIndexChanged, _
        cboAdj4816_2BF5.SelectedIndexChanged, cboAdj4816_2AEA.SelectedIndexChanged, cboAdj4816_2AF5.SelectedIndexChanged, cboAdj4816_0D5.SelectedIndexChanged, cboAdj4816_0D4.SelectedIndexChanged, _
        cboAdj4816_0DD.SelectedIndexChanged, cboAdj4816_0DC.SelectedIndexChanged, cboAdj4816_0DB.SelectedIndexChanged, cboAdj4816_0DA.SelectedIndexChanged, cboAdj4816_0D7.SelectedIndexChanged, _
        cboAdj4816_0E0.SelectedIndexChanged, cboAdj4816_0DF.SelectedIndexChanged, cboAdj4816_0E4.SelectedIndexChanged, cboAdj4816_0E3.SelectedIndexChanged, cboAdj4816_0E2.SelectedIndexChanged, _
        cboAdj4816_0E1.SelectedIndexChanged, cboAdj4816_0E8_L.SelectedIndexChanged, cboAdj4816_0E7_L.SelectedIndexChanged, cboAdj4816_0E6_L.SelectedIndexChanged, cboAdj4816_0E5_L.SelectedIndexChanged, _
        cboAdj4816_0E8_H.SelectedIndexChanged, cboAdj4816_0E7_H.SelectedIndexChanged, cboAdj4816_0E6_H.SelectedIndexChanged, cboAdj4816_0E5_H.SelectedIndexChanged, cboAdj4819_AdjThresSql_5.SelectedIndexChanged, _
        cboAdj4819_AdjThresSql_4.SelectedIndexChanged, cboAdj4819_AdjThresSql_0.SelectedIndexChanged, cboAdj4819_AdjThresSql_3.SelectedIndexChanged, cboAdj4819_AdjThresSql_1.SelectedIndexChanged, cboAdj4819_AdjThresSql_2.SelectedIndexChanged, _
        cboAdj4819_AdKeySk4Long.SelectedIndexChanged, cboAdj4819_AdKeySk4Short.SelectedIndexChanged, cboCompanyIdSel.SelectedIndexChanged, cboAdj4816_EncKeySort.SelectedIndexChanged, cboAdj4819_TxPowerTotalAdjDat.SelectedIndexChanged, _
        cboAdj4819_FreOffsetAdjDat.SelectedIndexChanged, cboAdj4819_PwrHigh_1.SelectedIndexChanged, cboAdj4819_PwrHigh_0.SelectedIndexChanged, cboAdj4819_PwrHigh_2.SelectedIndexChanged, cboAdj4819_PwrHigh_3.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_4.SelectedIndexChanged, cboAdj4819_PwrHigh_5.SelectedIndexChanged, cboAdj4819_PwrHigh_6.SelectedIndexChanged, cboAdj4819_PwrHigh_7.SelectedIndexChanged, cboAdj4819_PwrHigh_8.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_9.SelectedIndexChanged, cboAdj4819_PwrHigh_11.SelectedIndexChanged, cboAdj4819_PwrHigh_10.SelectedIndexChanged, cboAdj4819_PwrHigh_12.SelectedIndexChanged, cboAdj4819_PwrHigh_13.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_14.SelectedIndexChanged, cboAdj4819_PwrHigh_15.SelectedIndexChanged, cboAdj4819_PwrHigh_16.SelectedIndexChanged, cboAdj4819_PwrHigh_17.SelectedIndexChanged, cboAdj4819_PwrHigh_18.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_19.SelectedIndexChanged, cboAdj4819_PwrHigh_21.SelectedIndexChanged, cboAdj4819_PwrHigh_20.SelectedIndexChanged, cboAdj4819_PwrHigh_22.SelectedIndexChanged, cboAdj4819_PwrHigh_23.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_24.SelectedIndexChanged, cboAdj4819_PwrHigh_25.SelectedIndexChanged, cboAdj4819_PwrHigh_26.SelectedIndexChanged, cboAdj4819_PwrHigh_27.SelectedIndexChanged, cboAdj4819_PwrHigh_28.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_29.SelectedIndexChanged, cboAdj4819_PwrHigh_31.SelectedIndexChanged, cboAdj4819_PwrHigh_30.SelectedIndexChanged, cboAdj4819_PwrHigh_32.SelectedIndexChanged, cboAdj4819_PwrHigh_33.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_34.SelectedIndexChanged, cboAdj4819_PwrHigh_35.SelectedIndexChanged, cboAdj4819_PwrHigh_36.SelectedIndexChanged, cboAdj4819_PwrHigh_37.SelectedIndexChanged, cboAdj4819_PwrHigh_38.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_39.SelectedIndexChanged, cboAdj4819_PwrHigh_41.SelectedIndexChanged, cboAdj4819_PwrHigh_40.SelectedIndexChanged, cboAdj4819_PwrHigh_42.SelectedIndexChanged, cboAdj4819_PwrHigh_43.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_44.SelectedIndexChanged, cboAdj4819_PwrHigh_45.SelectedIndexChanged, cboAdj4819_PwrHigh_46.SelectedIndexChanged, cboAdj4819_PwrHigh_47.SelectedIndexChanged, cboAdj4819_PwrHigh_48.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_49.SelectedIndexChanged, cboAdj4819_PwrHigh_51.SelectedIndexChanged, cboAdj4819_PwrHigh_50.SelectedIndexChanged, cboAdj4819_PwrHigh_52.SelectedIndexChanged, cboAdj4819_PwrHigh_53.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_54.SelectedIndexChanged, cboAdj4819_PwrHigh_55.SelectedIndexChanged, cboAdj4819_PwrHigh_56.SelectedIndexChanged, cboAdj4819_PwrHigh_57.SelectedIndexChanged, cboAdj4819_PwrHigh_58.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_59.SelectedIndexChanged, cboAdj4819_PwrHigh_61.SelectedIndexChanged, cboAdj4819_PwrHigh_60.SelectedIndexChanged, cboAdj4819_PwrHigh_62.SelectedIndexChanged, cboAdj4819_PwrHigh_63.SelectedIndexChanged, _
        cboAdj4819_PwrHigh_64.SelectedIndexChanged, cboAdj4819_PwrHigh_65.SelectedIndexChanged, cboAdj4819_PwrHigh_66.SelectedIndexChanged, cboAdj4819_PwrMid_61.SelectedIndexChanged, cboAdj4819_PwrMid_60.SelectedIndexChanged, _
        cboAdj4819_PwrMid_62.SelectedIndexChanged, cboAdj4819_PwrMid_63.SelectedIndexChanged, cboAdj4819_PwrMid_64.SelectedIndexChanged, cboAdj4819_PwrMid_65.SelectedIndexChanged, cboAdj4819_PwrMid_66.SelectedIndexChanged, _
        cboAdj4819_PwrMid_51.SelectedIndexChanged, cboAdj4819_PwrMid_50.SelectedIndexChanged, cboAdj4819_PwrMid_52.SelectedIndexChanged, cboAdj4819_PwrMid_53.SelectedIndexChanged, cboAdj4819_PwrMid_54.SelectedIndexChanged, _
        cboAdj4819_PwrMid_55.SelectedIndexChanged, cboAdj4819_PwrMid_56.SelectedIndexChanged, cboAdj4819_PwrMid_57.SelectedIndexChanged, cboAdj4819_PwrMid_58.SelectedIndexChanged, cboAdj4819_PwrMid_59.SelectedIndexChanged, _
        cboAdj4819_PwrMid_41.SelectedIndexChanged, cboAdj4819_PwrMid_40.SelectedIndexChanged, cboAdj4819_PwrMid_42.SelectedIndexChanged, cboAdj4819_PwrMid_43.SelectedIndexChanged, cboAdj4819_PwrMid_44.SelectedIndexChanged, _
        cboAdj4819_PwrMid_45.SelectedIndexChanged, cboAdj4819_PwrMid_46.SelectedIndexChanged, cboAdj4819_PwrMid_47.SelectedIndexChanged, cboAdj4819_PwrMid_48.SelectedIndexChanged, cboAdj4819_PwrMid_49.SelectedIndexChanged, _
        cboAdj4819_PwrMid_31.SelectedIndexChanged, cboAdj4819_PwrMid_30.SelectedIndexChanged, cboAdj4819_PwrMid_32.SelectedIndexChanged, cboAdj4819_PwrMid_33.SelectedIndexChanged, cboAdj4819_PwrMid_34.SelectedIndexChanged, _
        cboAdj4819_PwrMid_35.SelectedIndexChanged, cboAdj4819_PwrMid_36.SelectedIndexChanged, cboAdj4819_PwrMid_37.SelectedIndexChanged, cboAdj4819_PwrMid_38.SelectedIndexChanged, cboAdj4819_PwrMid_39.SelectedIndexChanged, _
        cboAdj4819_PwrMid_21.SelectedIndexChanged, cboAdj4819_PwrMid_20.SelectedIndexChanged, cboAdj4819_PwrMid_22.SelectedIndexChanged, cboAdj4819_PwrMid_23.SelectedIndexChanged, cboAdj4819_PwrMid_24.SelectedIndexChanged, _
        cboAdj4819_PwrMid_25.SelectedIndexChanged, cboAdj4819_PwrMid_26.SelectedIndexChanged, cboAdj4819_PwrMid_27.SelectedIndexChanged, cboAdj4819_PwrMid_28.SelectedIndexChanged, cboAdj4819_PwrMid_29.SelectedIndexChanged, _
        cboAdj4819_PwrMid_11.SelectedIndexChanged, cboAdj4819_PwrMid_10.SelectedIndexChanged, cboAdj4819_PwrMid_12.SelectedIndexChanged, cboAdj4819_PwrMid_13.SelectedIndexChanged, cboAdj4819_PwrMid_14.SelectedIndexChanged, _
        cboAdj4819_PwrMid_15.SelectedIndexChanged, cboAdj4819_PwrMid_16.SelectedIndexChanged, cboAdj4819_PwrMid_17.SelectedIndexChanged, cboAdj4819_PwrMid_18.SelectedIndexChanged, cboAdj4819_PwrMid_19.SelectedIndexChanged, _
        cboAdj4819_PwrMid_1.SelectedIndexChanged, cboAdj4819_PwrMid_0.SelectedIndexChanged, cboAdj4819_PwrMid_2.SelectedIndexChanged, cboAdj4819_PwrMid_3.SelectedIndexChanged, cboAdj4819_PwrMid_4.SelectedIndexChanged, _
        cboAdj4819_PwrMid_5.SelectedIndexChanged, cboAdj4819_PwrMid_6.SelectedIndexChanged, cboAdj4819_PwrMid_7.SelectedIndexChanged, cboAdj4819_PwrMid_8.SelectedIndexChanged, cboAdj4819_PwrMid_9.SelectedIndexChanged, _
        cboAdj4819_PwrLow_61.SelectedIndexChanged, cboAdj4819_PwrLow_60.SelectedIndexChanged, cboAdj4819_PwrLow_62.SelectedIndexChanged, cboAdj4819_PwrLow_63.SelectedIndexChanged, cboAdj4819_PwrLow_64.SelectedIndexChanged, _
        cboAdj4819_PwrLow_65.SelectedIndexChanged, cboAdj4819_PwrLow_66.SelectedIndexChanged, cboAdj4819_PwrLow_51.SelectedIndexChanged, cboAdj4819_PwrLow_50.SelectedIndexChanged, cboAdj4819_PwrLow_52.SelectedIndexChanged, _
        cboAdj4819_PwrLow_53.SelectedIndexChanged, cboAdj4819_PwrLow_54.SelectedIndexChanged, cboAdj4819_PwrLow_55.SelectedIndexChanged, cboAdj4819_PwrLow_56.SelectedIndexChanged, cboAdj4819_PwrLow_57.SelectedIndexChanged, _
        cboAdj4819_PwrLow_58.SelectedIndexChanged, cboAdj4819_PwrLow_59.SelectedIndexChanged, cboAdj4819_PwrLow_41.SelectedIndexChanged, cboAdj4819_PwrLow_40.SelectedIndexChanged, cboAdj4819_PwrLow_42.SelectedIndexChanged, _
        cboAdj4819_PwrLow_43.SelectedIndexChanged, cboAdj4819_PwrLow_44.SelectedIndexChanged, cboAdj4819_PwrLow_45.SelectedIndexChanged, cboAdj4819_PwrLow_46.SelectedIndexChanged, cboAdj4819_PwrLow_47.SelectedIndexChanged, _
        cboAdj4819_PwrLow_48.SelectedIndexChanged, cboAdj4819_PwrLow_49.SelectedIndexChanged, cboAdj4819_PwrLow_31.SelectedIndexChanged, cboAdj4819_PwrLow_30.SelectedIndexChanged, cboAdj4819_PwrLow_32.SelectedIndexChanged, _
        cboAdj4819_PwrLow_33.SelectedIndexChanged, cboAdj4819_PwrLow_34.SelectedIndexChanged, cboAdj4819_PwrLow_35.SelectedIndexChanged, cboAdj4819_PwrLow_36.SelectedIndexChanged, cboAdj4819_PwrLow_37.SelectedIndexChanged, _
        cboAdj4819_PwrLow_38.SelectedIndexChanged, cboAdj4819_PwrLow_39.SelectedIndexChanged, cboAdj4819_PwrLow_21.SelectedIndexChanged, cboAdj4819_PwrLow_20.SelectedIndexChanged, cboAdj4819_PwrLow_22.SelectedIndexChanged, _
        cboAdj4819_PwrLow_23.SelectedIndexChanged, cboAdj4819_PwrLow_24.SelectedIndexChanged, cboAdj4819_PwrLow_25.SelectedIndexChanged, cboAdj4819_PwrLow_26.SelectedIndexChanged, cboAdj4819_PwrLow_27.SelectedIndexChanged, _
        cboAdj4819_PwrLow_28.SelectedIndexChanged, cboAdj4819_PwrLow_29.SelectedIndexChanged, cboAdj4819_PwrLow_11.SelectedIndexChanged, cboAdj4819_PwrLow_10.SelectedIndexChanged, cboAdj4819_PwrLow_12.SelectedIndexChanged, _
        cboAdj4819_PwrLow_13.SelectedIndexChanged, cboAdj4819_PwrLow_14.SelectedIndexChanged, cboAdj4819_PwrLow_15.SelectedIndexChanged, cboAdj4819_PwrLow_16.SelectedIndexChanged, cboAdj4819_PwrLow_17.SelectedIndexChanged, _
        cboAdj4819_PwrLow_18.SelectedIndexChanged, cboAdj4819_PwrLow_19.SelectedIndexChanged, cboAdj4819_PwrLow_1.SelectedIndexChanged, cboAdj4819_PwrLow_0.SelectedIndexChanged, cboAdj4819_PwrLow_2.SelectedIndexChanged, _
        cboAdj4819_PwrLow_3.SelectedIndexChanged, cboAdj4819_PwrLow_4.SelectedIndexChanged, cboAdj4819_PwrLow_5.SelectedIndexChanged, cboAdj4819_PwrLow_6.SelectedIndexChanged, cboAdj4819_PwrLow_7.SelectedIndexChanged, _
        cboAdj4819_PwrLow_8.SelectedIndexChanged, cboAdj4819_PwrLow_9.SelectedIndexChanged, cboAdj4819_AdjWideSql_66.SelectedIndexChanged, cboAdj4819_AdjWideSql_65.SelectedIndexChanged, cboAdj4819_AdjWideSql_64.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_63.SelectedIndexChanged, cboAdj4819_AdjWideSql_62.SelectedIndexChanged, cboAdj4819_AdjWideSql_61.SelectedIndexChanged, cboAdj4819_AdjNarrSql_66.SelectedIndexChanged, cboAdj4819_AdjNarrSql_65.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_64.SelectedIndexChanged, cboAdj4819_AdjNarrSql_63.SelectedIndexChanged, cboAdj4819_AdjNarrSql_62.SelectedIndexChanged, cboAdj4819_AdjNarrSql_61.SelectedIndexChanged, cboAdj4819_AdjWideSql_60.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_60.SelectedIndexChanged, cboAdj4819_AdjWideSql_9.SelectedIndexChanged, cboAdj4819_AdjWideSql_8.SelectedIndexChanged, cboAdj4819_AdjWideSql_7.SelectedIndexChanged, cboAdj4819_AdjWideSql_6.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_5.SelectedIndexChanged, cboAdj4819_AdjWideSql_4.SelectedIndexChanged, cboAdj4819_AdjWideSql_3.SelectedIndexChanged, cboAdj4819_AdjWideSql_2.SelectedIndexChanged, cboAdj4819_AdjWideSql_1.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_9.SelectedIndexChanged, cboAdj4819_AdjNarrSql_8.SelectedIndexChanged, cboAdj4819_AdjNarrSql_7.SelectedIndexChanged, cboAdj4819_AdjNarrSql_6.SelectedIndexChanged, cboAdj4819_AdjNarrSql_5.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_4.SelectedIndexChanged, cboAdj4819_AdjNarrSql_3.SelectedIndexChanged, cboAdj4819_AdjNarrSql_2.SelectedIndexChanged, cboAdj4819_AdjNarrSql_1.SelectedIndexChanged, cboAdj4819_AdjWideSql_0.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_0.SelectedIndexChanged, cboAdj4819_AdjWideSql_59.SelectedIndexChanged, cboAdj4819_AdjWideSql_58.SelectedIndexChanged, cboAdj4819_AdjWideSql_57.SelectedIndexChanged, cboAdj4819_AdjWideSql_56.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_55.SelectedIndexChanged, cboAdj4819_AdjWideSql_54.SelectedIndexChanged, cboAdj4819_AdjWideSql_53.SelectedIndexChanged, cboAdj4819_AdjWideSql_52.SelectedIndexChanged, cboAdj4819_AdjWideSql_51.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_59.SelectedIndexChanged, cboAdj4819_AdjNarrSql_58.SelectedIndexChanged, cboAdj4819_AdjNarrSql_57.SelectedIndexChanged, cboAdj4819_AdjNarrSql_56.SelectedIndexChanged, cboAdj4819_AdjNarrSql_55.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_54.SelectedIndexChanged, cboAdj4819_AdjNarrSql_53.SelectedIndexChanged, cboAdj4819_AdjNarrSql_52.SelectedIndexChanged, cboAdj4819_AdjNarrSql_51.SelectedIndexChanged, cboAdj4819_AdjWideSql_50.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_50.SelectedIndexChanged, cboAdj4819_AdjWideSql_49.SelectedIndexChanged, cboAdj4819_AdjWideSql_48.SelectedIndexChanged, cboAdj4819_AdjWideSql_47.SelectedIndexChanged, cboAdj4819_AdjWideSql_46.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_45.SelectedIndexChanged, cboAdj4819_AdjWideSql_44.SelectedIndexChanged, cboAdj4819_AdjWideSql_43.SelectedIndexChanged, cboAdj4819_AdjWideSql_42.SelectedIndexChanged, cboAdj4819_AdjWideSql_41.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_49.SelectedIndexChanged, cboAdj4819_AdjNarrSql_48.SelectedIndexChanged, cboAdj4819_AdjNarrSql_47.SelectedIndexChanged, cboAdj4819_AdjNarrSql_46.SelectedIndexChanged, cboAdj4819_AdjNarrSql_45.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_44.SelectedIndexChanged, cboAdj4819_AdjNarrSql_43.SelectedIndexChanged, cboAdj4819_AdjNarrSql_42.SelectedIndexChanged, cboAdj4819_AdjNarrSql_41.SelectedIndexChanged, cboAdj4819_AdjWideSql_40.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_40.SelectedIndexChanged, cboAdj4819_AdjWideSql_39.SelectedIndexChanged, cboAdj4819_AdjWideSql_38.SelectedIndexChanged, cboAdj4819_AdjWideSql_37.SelectedIndexChanged, cboAdj4819_AdjWideSql_36.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_35.SelectedIndexChanged, cboAdj4819_AdjWideSql_34.SelectedIndexChanged, cboAdj4819_AdjWideSql_33.SelectedIndexChanged, cboAdj4819_AdjWideSql_32.SelectedIndexChanged, cboAdj4819_AdjWideSql_31.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_39.SelectedIndexChanged, cboAdj4819_AdjNarrSql_38.SelectedIndexChanged, cboAdj4819_AdjNarrSql_37.SelectedIndexChanged, cboAdj4819_AdjNarrSql_36.SelectedIndexChanged, cboAdj4819_AdjNarrSql_35.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_34.SelectedIndexChanged, cboAdj4819_AdjNarrSql_33.SelectedIndexChanged, cboAdj4819_AdjNarrSql_32.SelectedIndexChanged, cboAdj4819_AdjNarrSql_31.SelectedIndexChanged, cboAdj4819_AdjWideSql_30.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_30.SelectedIndexChanged, cboAdj4819_AdjWideSql_29.SelectedIndexChanged, cboAdj4819_AdjWideSql_28.SelectedIndexChanged, cboAdj4819_AdjWideSql_27.SelectedIndexChanged, cboAdj4819_AdjWideSql_26.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_25.SelectedIndexChanged, cboAdj4819_AdjWideSql_24.SelectedIndexChanged, cboAdj4819_AdjWideSql_23.SelectedIndexChanged, cboAdj4819_AdjWideSql_22.SelectedIndexChanged, cboAdj4819_AdjWideSql_21.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_29.SelectedIndexChanged, cboAdj4819_AdjNarrSql_28.SelectedIndexChanged, cboAdj4819_AdjNarrSql_27.SelectedIndexChanged, cboAdj4819_AdjNarrSql_26.SelectedIndexChanged, cboAdj4819_AdjNarrSql_25.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_24.SelectedIndexChanged, cboAdj4819_AdjNarrSql_23.SelectedIndexChanged, cboAdj4819_AdjNarrSql_22.SelectedIndexChanged, cboAdj4819_AdjNarrSql_21.SelectedIndexChanged, cboAdj4819_AdjWideSql_20.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_20.SelectedIndexChanged, cboAdj4819_AdjWideSql_19.SelectedIndexChanged, cboAdj4819_AdjWideSql_18.SelectedIndexChanged, cboAdj4819_AdjWideSql_17.SelectedIndexChanged, cboAdj4819_AdjWideSql_16.SelectedIndexChanged, _
        cboAdj4819_AdjWideSql_15.SelectedIndexChanged, cboAdj4819_AdjWideSql_14.SelectedIndexChanged, cboAdj4819_AdjWideSql_13.SelectedIndexChanged, cboAdj4819_AdjWideSql_12.SelectedIndexChanged, cboAdj4819_AdjWideSql_11.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_19.SelectedIndexChanged, cboAdj4819_AdjNarrSql_18.SelectedIndexChanged, cboAdj4819_AdjNarrSql_17.SelectedIndexChanged, cboAdj4819_AdjNarrSql_16.SelectedIndexChanged, cboAdj4819_AdjNarrSql_15.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_14.SelectedIndexChanged, cboAdj4819_AdjNarrSql_13.SelectedIndexChanged, cboAdj4819_AdjNarrSql_12.SelectedIndexChanged, cboAdj4819_AdjNarrSql_11.SelectedIndexChanged, cboAdj4819_AdjWideSql_10.SelectedIndexChanged, _
        cboAdj4819_AdjNarrSql_10.SelectedIndexChanged, cboAdj4819_PwrAllSet_2.SelectedIndexChanged, cboAdj4819_PwrAllSet_5.SelectedIndexChanged, cboAdj4819_PwrAllSet_8.SelectedIndexChanged, cboAdj4819_SqlAllSet_3.SelectedIndexChanged, _
        cboAdj4819_SqlAllSet_2.SelectedIndexChanged, cboAdj4819_AdjVox_0.SelectedIndexChanged, cboAdj4819_AdjVox_1.SelectedIndexChanged, cboAdj4819_AdjVox_2.SelectedIndexChanged, cboAdj4819_AdjVox_3.SelectedIndexChanged, _
        cboAdj4819_AdjVox_4.SelectedIndexChanged, cboAdj4819_AdjVox_5.SelectedIndexChanged, cboAdj4819_AdjVox_7.SelectedIndexChanged, cboAdj4819_AdjVox_8.SelectedIndexChanged, cboAdj4819_AdjVox_9.SelectedIndexChanged, _
        cboAdj4819_AdjVox_10.SelectedIndexChanged, cboAdj4819_AdjVox_6.SelectedIndexChanged, cboAdj4819_RxResp_3000Hz.SelectedIndexChanged, cboAdj4819_RxResp_300Hz.SelectedIndexChanged, cboAdj4819_TxResp_3000Hz.SelectedIndexChanged, _
        cboAdj4819_TxResp_300Hz.SelectedIndexChanged, cboAdj4819_VolLevel5_4819.SelectedIndexChanged, cboAdj4819_Wide_Compand.SelectedIndexChanged, cboAdj4819_VolLevel1_4819.SelectedIndexChanged, cboAdj4819_Narr_Compand.SelectedIndexChanged, _
        cboAdj4819_VolLevel2_4819.SelectedIndexChanged, cboAdj4819_VolLevel3_4819.SelectedIndexChanged, cboAdj4819_VolLevel4_4819.SelectedIndexChanged, cboAdj4819_RxVol_Narrow_Gain1.SelectedIndexChanged, cboAdj4819_RxVol_Narrow_Gain2.SelectedIndexChanged, _
        cboAdj4819_RxVol_Narrow_Dac12.SelectedIndexChanged, cboAdj4819_VolLevel0_4819.SelectedIndexChanged, cboAdj4819_RxVol_Wide_Dac12.SelectedIndexChanged, cboAdj4819_RxVol_Wide_Gain2.SelectedIndexChanged, cboAdj4819_RxVol_Wide_Gain1.SelectedIndexChanged, _
        cboAdj4819_ModuSens_Coarse.SelectedIndexChanged, cboAdj4819_CtcssDev.SelectedIndexChanged, cboAdj4819_ModuSens_Fine.SelectedIndexChanged, cboAdj4819_DcsDev.SelectedIndexChanged, cboAdj4819_MicSens.SelectedIndexChanged, _
        cboAdj4819_WideSql_0.SelectedIndexChanged, cboAdj4819_NarrSql_0.SelectedIndexChanged, cboAdj4819_WideSql_10.SelectedIndexChanged, cboAdj4819_WideSql_9.SelectedIndexChanged, cboAdj4819_WideSql_8.SelectedIndexChanged, _
        cboAdj4819_WideSql_7.SelectedIndexChanged, cboAdj4819_WideSql_6.SelectedIndexChanged, cboAdj4819_WideSql_5.SelectedIndexChanged, cboAdj4819_WideSql_4.SelectedIndexChanged, cboAdj4819_WideSql_3.SelectedIndexChanged, _
        cboAdj4819_WideSql_2.SelectedIndexChanged, cboAdj4819_NarrSql_10.SelectedIndexChanged, cboAdj4819_NarrSql_9.SelectedIndexChanged, cboAdj4819_NarrSql_8.SelectedIndexChanged, cboAdj4819_NarrSql_7.SelectedIndexChanged, _
        cboAdj4819_NarrSql_6.SelectedIndexChanged, cboAdj4819_NarrSql_5.SelectedIndexChanged, cboAdj4819_NarrSql_4.SelectedIndexChanged, cboAdj4819_NarrSql_3.SelectedIndexChanged, cboAdj4819_NarrSql_2.SelectedIndexChanged, _
        cboAdj4819_WideSql_1.SelectedIndexChanged, cboAdj4819_NarrSql_1.SelectedIndexChanged, cboAdj4819_EndToneDev.SelectedIndexChanged, cboAdj4819_RxTune_60.SelectedIndexChanged, cboAdj4819_RxTune_9.SelectedIndexChanged, _
        cboAdj4819_RxTune_8.SelectedIndexChanged, cboAdj4819_RxTune_7.SelectedIndexChanged, cboAdj4819_RxTune_6.SelectedIndexChanged, cboAdj4819_RxTune_5.SelectedIndexChanged, cboAdj4819_RxTune_4.SelectedIndexChanged, _
        cboAdj4819_RxTune_3.SelectedIndexChanged, cboAdj4819_RxTune_2.SelectedIndexChanged, cboAdj4819_RxTune_1.SelectedIndexChanged, cboAdj4819_RxTune_0.SelectedIndexChanged, cboAdj4819_RxTune_59.SelectedIndexChanged, _
        cboAdj4819_RxTune_58.SelectedIndexChanged, cboAdj4819_RxTune_57.SelectedIndexChanged, cboAdj4819_RxTune_56.SelectedIndexChanged, cboAdj4819_RxTune_55.SelectedIndexChanged, cboAdj4819_RxTune_54.SelectedIndexChanged, _
        cboAdj4819_RxTune_53.SelectedIndexChanged, cboAdj4819_RxTune_52.SelectedIndexChanged, cboAdj4819_RxTune_51.SelectedIndexChanged, cboAdj4819_RxTune_50.SelectedIndexChanged, cboAdj4819_RxTune_49.SelectedIndexChanged, _
        cboAdj4819_RxTune_48.SelectedIndexChanged, cboAdj4819_RxTune_47.SelectedIndexChanged, cboAdj4819_RxTune_46.SelectedIndexChanged, cboAdj4819_RxTune_45.SelectedIndexChanged, cboAdj4819_RxTune_44.SelectedIndexChanged, _
        cboAdj4819_RxTune_43.SelectedIndexChanged, cboAdj4819_RxTune_42.SelectedIndexChanged, cboAdj4819_RxTune_41.SelectedIndexChanged, cboAdj4819_RxTune_40.SelectedIndexChanged, cboAdj4819_RxTune_39.SelectedIndexChanged, _
        cboAdj4819_RxTune_38.SelectedIndexChanged, cboAdj4819_RxTune_37.SelectedIndexChanged, cboAdj4819_RxTune_36.SelectedIndexChanged, cboAdj4819_RxTune_35.SelectedIndexChanged, cboAdj4819_RxTune_34.SelectedIndexChanged, _
        cboAdj4819_RxTune_33.SelectedIndexChanged, cboAdj4819_RxTune_32.SelectedIndexChanged, cboAdj4819_RxTune_31.SelectedIndexChanged, cboAdj4819_RxTune_30.SelectedIndexChanged, cboAdj4819_RxTune_29.SelectedIndexChanged, _
        cboAdj4819_RxTune_28.SelectedIndexChanged, cboAdj4819_RxTune_27.SelectedIndexChanged, cboAdj4819_RxTune_26.SelectedIndexChanged, cboAdj4819_RxTune_25.SelectedIndexChanged, cboAdj4819_RxTune_24.SelectedIndexChanged, _
        cboAdj4819_RxTune_23.SelectedIndexChanged, cboAdj4819_RxTune_22.SelectedIndexChanged, cboAdj4819_RxTune_21.SelectedIndexChanged, cboAdj4819_RxTune_20.SelectedIndexChanged, cboAdj4819_RxTune_19.SelectedIndexChanged, _
        cboAdj4819_RxTune_18.SelectedIndexChanged, cboAdj4819_RxTune_17.SelectedIndexChanged, cboAdj4819_RxTune_16.SelectedIndexChanged, cboAdj4819_RxTune_15.SelectedIndexChanged, cboAdj4819_RxTune_14.SelectedIndexChanged, _
        cboAdj4819_RxTune_13.SelectedIndexChanged, cboAdj4819_RxTune_12.SelectedIndexChanged, cboAdj4819_RxTune_11.SelectedIndexChanged, cboAdj4819_RxTune_10.SelectedIndexChanged, cboAdj4819_BkLigBright_0.SelectedIndexChanged, _
        cboAdj4819_BkLigBright_1.SelectedIndexChanged, cboAdj4819_BkLigBright_2.SelectedIndexChanged, cboAdj4819_BkLigBright_3.SelectedIndexChanged, cboAdj4819_BkLigBright_4.SelectedIndexChanged, cboAdj4819_BkLigBright_7.SelectedIndexChanged, _
        cboAdj4819_BkLigBright_8.SelectedIndexChanged, cboAdj4819_BkLigBright_9.SelectedIndexChanged, cboAdj4819_BkLigBright_5.SelectedIndexChanged, cboAdj4819_BkLigBright_6.SelectedIndexChanged, cboAdj4819_ChTotalCnt.SelectedIndexChanged, _
        cboAdj4819_AdKeyPwrOnLong.SelectedIndexChanged, cboAdj4819_AdKeyPwrOnShort.SelectedIndexChanged, cboAdj4819_AdKeySk8Long.SelectedIndexChanged, cboAdj4819_AdKeySk8Short.SelectedIndexChanged, cboAdj4819_AdKeySk7Long.SelectedIndexChanged, _
        cboAdj4819_AdKeySk7Short.SelectedIndexChanged, cboAdj4819_AdKeySk6Long.SelectedIndexChanged, cboAdj4819_AdKeySk6Short.SelectedIndexChanged, cboAdj4819_AdKeySk5Long.SelectedIndexChanged, cboAdj4819_AdKeySk5Short.SelectedIndexChanged, _
        cboAdj4819_RxVol_Narrow_Dac12_DeNoise.SelectedIndexChanged, cboAdj4819_RxVol_Wide_Dac12_DeNoise.SelectedIndexChanged, cboAdj4819_MicSens_DeNoise.SelectedIndexChanged, cboAdj4816_DeNoiseModuStatus.SelectedIndexChanged, cboAdj4816_OnLineAdj_46.SelectedIndexChanged, _
        cboAdj4816_OnLineAdj_47.SelectedIndexChanged, cboAdj4816_OnLineAdj_44.SelectedIndexChanged, cboAdj4816_OnLineAdj_45.SelectedIndexChanged, cboAdj4816_OnLineAdj_42.SelectedIndexChanged, cboAdj4816_OnLineAdj_43.SelectedIndexChanged, _
        cboAdj4816_OnLineAdj_40.SelectedIndexChanged, cboAdj4816_OnLineAdj_41.SelectedIndexChanged, cboAdj4816_OnLineAdj_26.SelectedIndexChanged, cboAdj4816_OnLineAdj_27.SelectedIndexChanged, cboAdj4816_OnLineAdj_24.SelectedIndexChanged, _
        cboAdj4816_OnLineAdj_25.SelectedIndexChanged, cboAdj4816_OnLineAdj_22.SelectedIndexChanged, cboAdj4816_OnLineAdj_23.SelectedIndexChanged, cboAdj4816_OnLineAdj_20.SelectedIndexChanged, cboAdj4816_OnLineAdj_21.SelectedIndexChanged, _
        cboAdj4816_OnLineAdj_6.SelectedIndexChanged, cboAdj4816_OnLineAdj_7.SelectedIndexChanged, cboAdj4816_OnLineAdj_4.SelectedIndexChanged, cboAdj4816_OnLineAdj_5.SelectedIndexChanged, cboAdj4816_OnLineAdj_2.SelectedIndexChanged, _
        cboAdj4816_OnLineAdj_3.SelectedIndexChanged, cboAdj4816_OnLineAdj_0.SelectedIndexChanged, cboAdj4816_OnLineAdj_1.SelectedIndexChanged, cboAdj4816_OnLineAdj_NowAdj.SelectedIndexChanged, cboAdj4819_ShowRange_1.SelectedIndexChanged, _
        cboAdj4819_ShowRange_0.SelectedIndexChanged, cboAdj4819_ShowRange_3.SelectedIndexChanged, cboAdj4819_ShowRange_2.SelectedIndexChanged, cboAdj4819_ShowRange_5.SelectedIndexChanged, cboAdj4819_ShowRange_4.SelectedIndexChanged, _
        cboAdj4819_ShowRange_7.SelectedIndexChanged, cboAdj4819_ShowRange_6.SelectedIndexChanged, cboAdj4819_ShowRange_11.SelectedIndexChanged, cboAdj4819_ShowRange_10.SelectedIndexChanged, cboAdj4819_ShowRange_13.SelectedIndexChanged, _
        cboAdj4819_ShowRange_12.SelectedIndexChanged, cboAdj4819_ShowRange_15.SelectedIndexChanged, cboAdj4819_ShowRange_14.SelectedIndexChanged, cboAdj4819_ShowRange_17.SelectedIndexChanged, cboAdj4819_ShowRange_16.SelectedIndexChanged, _
        cboAdj4819_RxSense_LnaGain.SelectedIndexChanged, cboAdj4819_RxSense_MixGain.SelectedIndexChanged, cboAdj4819_RxSense_PgaGain.SelectedIndexChanged
        ' While giPcProgramOptMask is nonzero, every selection change is dropped before the Tag is
        ' even read, and gbytMcuFlash stays exactly as it was. Any code that sets SelectedIndex on
        ' these combos only to show stored values must keep the flag nonzero while it does so.
        ' Otherwise each such assignment is written straight back into the image through the cases
        ' below.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' RegAddr is a lookup code, not an array index. Each case turns it into an offset by its
        ' own formula, and one case overwrites it with the computed offset.
        Dim RegAddr As Integer
        ' CInt turns a Tag of Nothing into 0, which matches no case below, so the change is
        ' ignored. A Tag holding non-numeric text throws InvalidCastException here, before
        ' anything is written.
        RegAddr = CInt(CType(sender, ComboBox).Tag)

        ' Cases are tested from the top and the first match wins. None of the ranges overlap, so
        ' their order does not change any result, but a new code or range must stay clear of every
        ' existing one. Each direct store uses CByte(SelectedIndex), which needs an index from 0
        ' to 255. An index of -1, meaning nothing is selected, makes CByte throw
        ' OverflowException.
        Select Case RegAddr
            ' Five blocks of 67 codes each (xx00 to xx66) sit end to end after
            ' giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR. This block fills offsets +1 to +67, and
            ' the following blocks fill +68 to +134, +135 to +201, +202 to +268 and +269 to +335.
            ' Example: Tag 55510 gives 1 + (55510 - 55500) = +11.
            Case 55500 To 55566
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 1 + (RegAddr - 55500)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Tag 55600 lands on +68, the byte right after the last byte (+67) of the 55500 block.
            ' Widening either block by one code would make the two write the same byte.
            Case 55600 To 55666
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 68 + (RegAddr - 55600)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Third block: Tag 55700 writes +135 and Tag 55766 writes +201, its last byte.
            Case 55700 To 55766
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 135 + (RegAddr - 55700)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' The codes jump from 557xx to 565xx, but the offsets carry on without a gap. Tag
            ' 56500 writes +202, right after the +201 written by Tag 55766.
            Case 56500 To 56566
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 202 + (RegAddr - 56500)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Fifth block: 56600 to 56666 fill +269 to +335. The byte after its end, +336, is the
            ' first byte of the 57500 block.
            Case 56600 To 56666
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 269 + (RegAddr - 56600)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Two 11-code blocks follow the 67-code blocks. 57500 to 57510 fill +336 to +346, and
            ' 57600 to 57610 fill +347 to +357, again with no gap between them. Example: Tag 57605
            ' writes 347 + 5 = +352.
            Case 57500 To 57510
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + (RegAddr - 57500)) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 57600 To 57610
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + (RegAddr - 57600)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' 56800 to 56810 fill +358 to +368. The very next codes, 56811 to 56816, jump to +385
            ' to +390, so neighbouring codes are not neighbouring bytes here. Each range needs its
            ' own base constant, and moving one range's bounds means checking the other's base.
            Case 56800 To 56810
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + (RegAddr - 56800)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Example: Tag 56814 writes 385 + 3 = +388. Tag 56816 writes +390, the last byte of
            ' this six-code run.
            Case 56811 To 56816
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + (RegAddr - 56811)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Six codes, 56700 to 56705, write +480 to +485, well past the other blocks. Tag 56703
            ' writes +483.
            Case 56700 To 56705
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + (RegAddr - 56700)) = CByte(CType(sender, ComboBox).SelectedIndex)

            ' Eighteen codes, 56840 to 56857, fill +396 to +413. This run ends right before +414,
            ' the single byte written by Tag 49400.
            Case 56840 To 56857
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + (RegAddr - 56840)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Three codes fill +382 to +384. This run ends just before +385, where the 56811 run
            ' begins.
            Case 57000 To 57002
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 382 + (RegAddr - 57000)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Two one-byte cases: 58100 writes +477 and 58101 writes +479. The byte between them,
            ' +478, is not touched by either case.
            Case 58100
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 477) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 58101
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 479) = CByte(CType(sender, ComboBox).SelectedIndex)

            ' Sixty-one codes fill +415 to +475, following directly after the +414 byte of Tag
            ' 49400. Tag 59060 writes +475.
            Case 59000 To 59060
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 415 + (RegAddr - 59000)) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Ten codes, 49350 to 49359, write +486 to +495. This run continues right after +485,
            ' the last byte of the 56700 run.
            Case 49350 To 49359
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + (RegAddr - 49350)) = CByte(CType(sender, ComboBox).SelectedIndex)

            ' This case stores the selected index plus one, so the first list entry is written as
            ' 1, not 0. For example, index 3 stores 4. The sum is worked out as an Integer and
            ' narrowed back to Byte on assignment, so index 254 is the highest that fits.
            Case 49400
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 414) = CByte(CType(sender, ComboBox).SelectedIndex) + 1
            ' These twelve codes write relative to giSETMOMDE_ADDR_START + 128, not the adjustment
            ' area. They store the arrgbytShortKeyAdVal entry at the selected index rather than
            ' the index itself. Example: Tag 49413 with the third item selected writes
            ' arrgbytShortKeyAdVal(2) to offset 128 + 3 = 131. The array needs at least as many
            ' entries as the combo has items, or the lookup throws IndexOutOfRangeException.
            Case 49410 To 49421
                gbytMcuFlash(giSETMOMDE_ADDR_START + 128 + RegAddr - 49410) = arrgbytShortKeyAdVal(CType(sender, ComboBox).SelectedIndex)

            ' Codes 55802, 55805 and 55808 store nothing here. Each raises Click on one PwrAllSet
            ' button, then leaves so no later step runs. PerformClick raises Click only when the
            ' button can be selected, so if that button is disabled or hidden, the selection
            ' change has no effect.
            Case 55802
                btnAdj4819_PwrAllSet_0.PerformClick()
                Exit Sub
            Case 55805
                btnAdj4819_PwrAllSet_1.PerformClick()
                Exit Sub
            Case 55808
                btnAdj4819_PwrAllSet_2.PerformClick()
                Exit Sub
            ' Each range case stores nothing here. It passes the changed code and four ShowRange
            ' combo indexes to Adj_ShowRange. For a last digit d in 5581d or 5582d, the four
            ' combos are ShowRange_k, k+1, k+10 and k+11, where k is d rounded down to an even
            ' number. Example: 55810, 55811, 55820 and 55821 all pass _0, _1, _10 and _11.
            Case 55810 To 55811, 55820 To 55821
                Adj_ShowRange(RegAddr, cboAdj4819_ShowRange_0.SelectedIndex, cboAdj4819_ShowRange_1.SelectedIndex, cboAdj4819_ShowRange_10.SelectedIndex, cboAdj4819_ShowRange_11.SelectedIndex)
                Exit Sub
            ' Example: Tag 55813 and Tag 55822 both pass ShowRange_2, _3, _12 and _13. So changing
            ' any of the four combos that share a pair gives Adj_ShowRange the same set of current
            ' values.
            Case 55812 To 55813, 55822 To 55823
                Adj_ShowRange(RegAddr, cboAdj4819_ShowRange_2.SelectedIndex, cboAdj4819_ShowRange_3.SelectedIndex, cboAdj4819_ShowRange_12.SelectedIndex, cboAdj4819_ShowRange_13.SelectedIndex)
                Exit Sub
            ' Example: Tag 55825 falls in 55824 to 55825, so it passes ShowRange_4, _5, _14 and
            ' _15.
            Case 55814 To 55815, 55824 To 55825
                Adj_ShowRange(RegAddr, cboAdj4819_ShowRange_4.SelectedIndex, cboAdj4819_ShowRange_5.SelectedIndex, cboAdj4819_ShowRange_14.SelectedIndex, cboAdj4819_ShowRange_15.SelectedIndex)
                Exit Sub
            ' The last group, 55816/55817 and 55826/55827, passes ShowRange_6, _7, _16 and _17,
            ' which completes the four quartets.
            Case 55816 To 55817, 55826 To 55827
                Adj_ShowRange(RegAddr, cboAdj4819_ShowRange_6.SelectedIndex, cboAdj4819_ShowRange_7.SelectedIndex, cboAdj4819_ShowRange_16.SelectedIndex, cboAdj4819_ShowRange_17.SelectedIndex)
                Exit Sub

            ' 56712 and 56713 click the SqlAllSet buttons the same way the PwrAllSet cases above
            ' click theirs. They write nothing directly and end the handler right after the click.
            Case 56712
                btnAdj4819_SqlAllSet_0.PerformClick()
                Exit Sub
            Case 56713
                btnAdj4819_SqlAllSet_1.PerformClick()
                Exit Sub
            ' This case acts only when gstrMcuSort equals "LYCG003". For any other value the
            ' change is ignored. The byte comes from cboCompanyIdSel.Text, not from the sender's
            ' SelectedIndex, so that text must be a whole number from 0 to 255 or CByte throws
            ' before anything is stored.
            Case 56750
                If gstrMcuSort = "LYCG003" Then
                    gbytMcuFlash(64910) = CByte(cboCompanyIdSel.Text)
                    ' The same byte is copied to giAPP_ID_ADDR_START - 6 (written as - 3 - 3). The
                    ' text box then shows the bytes at - 7 and - 6, each passed through HexFormat
                    ' and joined with the lower address first. The newly stored byte therefore
                    ' always appears second.
                    gbytMcuFlash(giAPP_ID_ADDR_START - 3 - 3) = gbytMcuFlash(64910)
                    txtAdj4819_CompanyId.Text = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 3 - 4)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 3 - 3))
                End If
                Exit Sub
            ' This case acts only for "LYCG003". And &HFC clears bits 1 and 0 of byte 64880, and
            ' the Or fills them from SelectedIndex, leaving bits 7 to 2 as they were. Example:
            ' byte &HB6 with index 1 gives &HB4 Or 1 = &HB5. The index must stay within 0 to 3 to
            ' leave the upper bits alone.
            Case 56780
                If gstrMcuSort = "LYCG003" Then
                    gbytMcuFlash(64880) = (gbytMcuFlash(64880) And &HFC) : gbytMcuFlash(64880) = (gbytMcuFlash(64880) Or CByte(CType(sender, ComboBox).SelectedIndex))
                End If
                Exit Sub
            ' This case acts only for "LYCG003". Index 0, 1 or 2 each overwrite all sixteen bytes
            ' 64944 to 64959 with that index's own fixed list. Any other index, including -1,
            ' leaves those bytes as they were. The list is chosen by SelectedIndex alone; the Tag
            ' only picked this case.
            Case 56781
                If gstrMcuSort = "LYCG003" Then
                    If CType(sender, ComboBox).SelectedIndex = 0 Then
                        gbytMcuFlash(64944) = 10 : gbytMcuFlash(64945) = 11 : gbytMcuFlash(64946) = 5 : gbytMcuFlash(64947) = 4 : gbytMcuFlash(64948) = 9 : gbytMcuFlash(64949) = 8 : gbytMcuFlash(64950) = 6 : gbytMcuFlash(64951) = 7 : gbytMcuFlash(64952) = 13 : gbytMcuFlash(64953) = 12 : gbytMcuFlash(64954) = 2 : gbytMcuFlash(64955) = 3 : gbytMcuFlash(64956) = 14 : gbytMcuFlash(64957) = 15 : gbytMcuFlash(64958) = 1 : gbytMcuFlash(64959) = 0
                    ElseIf CType(sender, ComboBox).SelectedIndex = 1 Then
                        gbytMcuFlash(64944) = 10 : gbytMcuFlash(64945) = 13 : gbytMcuFlash(64946) = 5 : gbytMcuFlash(64947) = 4 : gbytMcuFlash(64948) = 11 : gbytMcuFlash(64949) = 3 : gbytMcuFlash(64950) = 2 : gbytMcuFlash(64951) = 12 : gbytMcuFlash(64952) = 1 : gbytMcuFlash(64953) = 0 : gbytMcuFlash(64954) = 14 : gbytMcuFlash(64955) = 9 : gbytMcuFlash(64956) = 6 : gbytMcuFlash(64957) = 7 : gbytMcuFlash(64958) = 15 : gbytMcuFlash(64959) = 8
                    ElseIf CType(sender, ComboBox).SelectedIndex = 2 Then
                        gbytMcuFlash(64944) = 10 : gbytMcuFlash(64945) = 13 : gbytMcuFlash(64946) = 9 : gbytMcuFlash(64947) = 14 : gbytMcuFlash(64948) = 11 : gbytMcuFlash(64949) = 12 : gbytMcuFlash(64950) = 8 : gbytMcuFlash(64951) = 15 : gbytMcuFlash(64952) = 5 : gbytMcuFlash(64953) = 2 : gbytMcuFlash(64954) = 6 : gbytMcuFlash(64955) = 1 : gbytMcuFlash(64956) = 4 : gbytMcuFlash(64957) = 3 : gbytMcuFlash(64958) = 7 : gbytMcuFlash(64959) = 0
                    End If
                End If
                Exit Sub
            ' The bound works out to 60047, so 48 codes go to the INI file rather than
            ' gbytMcuFlash. The entry is section "OnLineAdj", key "Fre_" plus the code minus
            ' 60000, and its value is the selected index. The & operator binds more loosely than
            ' -, so Tag 60046 builds the key "Fre_46" and not a string followed by a subtraction.
            Case 60000 To 60000 + 32 + 7 + 8
                WriteIni("OnLineAdj", "Fre_" & RegAddr - 60000, CType(sender, ComboBox).SelectedIndex)
                ' Adj_InitOnLinePwrAdj runs once per change, only after WriteIni has returned for
                ' the new value.
                Adj_InitOnLinePwrAdj()
                Exit Sub
            ' This case ignores the selected index. Any change on the control tagged 60100 calls
            ' Adj_SwiOnLinePwrAdjItem(2) and then Adj_SwiOnLinePwrAdjDat(2), always in that order
            ' and always with 2.
            Case 60100
                Adj_SwiOnLinePwrAdjItem(2)
                Adj_SwiOnLinePwrAdjDat(2)
                Exit Sub
            ' Codes 60200 to 60202 share the byte at giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR +
            ' 503, and each replaces only its own bit field. Code 60200 owns bits 7 to 5: And &H1F
            ' keeps bits 4 to 0, then the index shifted left by 5 is ORed in, so the index must be
            ' 0 to 7. Example: byte &H2D with index 6 gives &H0D Or &HC0 = &HCD.
            Case 60200
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) And &H1F) : gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) Or (CType(sender, ComboBox).SelectedIndex << 5))
                Exit Sub
            ' Code 60201 owns bits 4 and 3. And &HE7 clears just those two bits, and the index,
            ' shifted left by 3, fills them, so it must be 0 to 3. Example: byte &HFF with index 2
            ' gives &HE7 Or &H10 = &HF7.
            Case 60201
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) And &HE7) : gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) Or (CType(sender, ComboBox).SelectedIndex << 3))
                Exit Sub
            ' Code 60202 owns bits 2 to 0. And &HF8 clears them, and the unshifted index fills
            ' them, so it must be 0 to 7. The result is not masked again, so each combo's item
            ' count must match the width of its field for the three fields to stay apart.
            Case 60202
                gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) And &HF8) : gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) Or (CType(sender, ComboBox).SelectedIndex << 0))
                Exit Sub
            ' From here on, offsets are relative to giADJMOMDE_ADDR_START alone, without
            ' giADJ_MODE_ADDR_FIR. The seven ranges that follow all use offset = RegAddr - 10752
            ' (10752 is &H2A00), so they differ only in which codes they accept. Example: Tag
            ' 10753 writes offset 1, and 10956 writes 204.
            Case 10753 To 10956
                ' Example: Tag 10853 (&H2A65) writes offset 10853 - 10752 = 101.
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' 11009 to 11059 give offsets 257 to 307. Because every range here shares one formula,
            ' two ranges can only write the same byte if their codes overlap.
            Case 11009 To 11059
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' 11111 to 11212 give offsets 359 to 460, a run of 102 bytes.
            Case 11111 To 11212
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' 10986 to 10996 and 10997 to 11007 give offsets 234 to 244 and 245 to 255, two
            ' 11-byte blocks that sit side by side.
            Case 10986 To 10996
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 10997 To 11007
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' 11242 to 11252 and 11253 to 11263 give offsets 490 to 500 and 501 to 511, two more
            ' blocks that sit side by side.
            Case 11242 To 11252
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 11253 To 11263
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr - 10752) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' These small codes are used as the offset itself, with nothing subtracted. Tag 212
            ' writes giADJMOMDE_ADDR_START + 212. The cases for 212 to 213, 215 and 223 to 224
            ' store the index unchanged.
            Case 212 To 213
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 223 To 224
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 215
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' Codes 218 to 221 store the index times 4 with bits 1 and 0 cleared. The byte is
            ' therefore always a multiple of 4, and byte \ 4 gives the combo index back.
            ' CByte(SelectedIndex * 4) needs an index no higher than 63.
            Case 218 To 221
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (CByte(CType(sender, ComboBox).SelectedIndex * 4) And &HFC)
                ' A stored value below 10 can only come from index 0, 1 or 2, which give bytes 0,
                ' 4 and 8. Such a value is replaced by a fixed byte chosen per code, and the combo
                ' is moved to match. Example for 218: &HE8 = 232 is stored and the index becomes
                ' 232 \ 4 = 58. If that combo's Tag is 218, the re-raised event stores 58 × 4 =
                ' 232, which is not below 10, so it does not repeat.
                If gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) < 10 Then
                    Select Case RegAddr
                        Case 218
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = &HE8
                            cboAdj4816_0DA.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        ' The other replacements work the same way. For 219, &H94 = 148 gives
                        ' index 37. For 220, &H80 = 128 gives 32. For 221, &H50 = 80 gives 20.
                        ' Each is a multiple of 4, so re-entry writes back exactly the byte set
                        ' here.
                        Case 219
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = &H94
                            cboAdj4816_0DB.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        Case 220
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = &H80
                            cboAdj4816_0DC.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        Case 221
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = &H50
                            cboAdj4816_0DD.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                    End Select

                End If
            ' Codes 225 to 228 follow the same rule as 218 to 221: they store the index times 4
            ' and replace anything below 10. Their fixed bytes are written in decimal: 124 gives
            ' index 31, 84 gives 21, 80 gives 20, and 40 gives 10. Each is a multiple of 4 and at
            ' least 10, so any re-entry stops after one pass.
            Case 225 To 228
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (CByte(CType(sender, ComboBox).SelectedIndex * 4) And &HFC)
                If gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) < 10 Then
                    Select Case RegAddr
                        Case 225
                            ' Example: index 1 on code 225 stores 4, which is below 10. The byte
                            ' becomes 124 and the combo is moved to index 31.
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = 124
                            cboAdj4816_0E1.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        Case 226
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = 84
                            cboAdj4816_0E2.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        Case 227
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = 80
                            cboAdj4816_0E3.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                        Case 228
                            gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = 40
                            cboAdj4816_0E4.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) \ 4
                    End Select
                End If
            ' These four codes and the four in the next case address the high and low nibbles of
            ' the same four bytes. Integer division by &H10 turns each code into its offset: 3665
            ' \ 16 = 229, 3681 gives 230, 3697 gives 231 and 3713 gives 232. RegAddr is
            ' overwritten with that offset and not used for anything else afterward.
            Case 3665, 3680 + 1, 3696 + 1, 3713
                RegAddr = RegAddr \ &H10
                ' For the high nibble, And &HF keeps bits 3 to 0, then the index times &H10 is
                ' ORed in, so the index must be 0 to 15. Example: byte &H3A with index 5 gives
                ' &H0A Or &H50 = &H5A.
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) And &HF)
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) Or CByte(CType(sender, ComboBox).SelectedIndex) * &H10)
            ' These are the low-nibble partners. 3664 \ 16 is also 229, so each of 3664, 3680,
            ' 3696 and 3712 reaches the same byte as the code one above it.
            Case 3664, 3680, 3696, 3712
                RegAddr = RegAddr \ &H10
                ' And &HF0 keeps the high nibble set by the partner combo, and the index, 0 to 15,
                ' fills bits 3 to 0. Example: byte &H5A with index 12 gives &H50 Or &H0C = &H5C.
                ' Changing either combo of a pair never disturbs the other's nibble.
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) And &HF0)
                gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) = (gbytMcuFlash(giADJMOMDE_ADDR_START + RegAddr) Or CByte(CType(sender, ComboBox).SelectedIndex))
        End Select
    End Sub

    ''' <summary>
    ''' This handler serves the listed radio buttons, but only Tags 58600 to 58631 cause any write;
    ''' any other Tag does nothing. CheckedChanged fires both for the button that becomes checked
    ''' and for the one being cleared. The handler does not test Checked, so it runs the case for
    ''' the Tag of each of them.
    ''' </summary>
    Private Sub radRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        radBatPara_84_30.CheckedChanged, radBatPara_42_30.CheckedChanged, radEncKey_1004.CheckedChanged, radEncKey_1003.CheckedChanged, _
        radEncKey_1002.CheckedChanged, radEncKey_1001.CheckedChanged, radAdj4819_BatCfg_20.CheckedChanged, radAdj4819_BatCfg_18.CheckedChanged, _
        radAdj4819_BatCfg_16.CheckedChanged, radAdj4819_BatCfg_19.CheckedChanged, radAdj4819_BatCfg_17.CheckedChanged, radAdj4819_BatCfg_0.CheckedChanged
        ' This is the same guard as in the combo handler. While giPcProgramOptMask is nonzero,
        ' radio changes neither copy a parameter row nor call Adj4816FetchConfig.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Dim RegAddr As Integer
        ' CInt turns a Tag of Nothing into 0, which falls outside the only case, so nothing
        ' happens.
        RegAddr = CInt(CType(sender, RadioButton).Tag)

        Select Case RegAddr
            ' The code minus 58600 (0 to 31) picks a row of arrgbytBatAdParaSort.
            ' ADJ_MODE_01A_BAT_AD_PARA_CNT bytes of that row are copied, in order, starting at
            ' giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512. Example: Tag 58618 copies row 18,
            ' placing element i at +512 + i. The array's second dimension must have at least that
            ' many columns.
            Case 58600 To 58631
                For i As Integer = 0 To ADJ_MODE_01A_BAT_AD_PARA_CNT - 1
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + i) = arrgbytBatAdParaSort(RegAddr - 58600, i)
                Next i
                ' Adj4816FetchConfig runs once per event, only after every byte of the chosen row
                ' has been copied into gbytMcuFlash.
                Adj4816FetchConfig()
        End Select
    End Sub

End Class
