' Checks a dealer-code password, picks how many channels one group may hold from the radio model
' and ID byte, highlights channel-grid row headers, and maps channel numbers to frequency control
' codes. The highlighting keeps two parallel arrays and a circular slot index,
' giDgvChInfoBkColorArr, that record which header row was recolored and its earlier color. It then
' arms a one-second timer on the channel form and sets a tick limit, giDgvChInfoBkColorMaxTime.
' The receive and transmit lookups each scan an optional range table, and each returns 1 when no
' range applies.
Imports System.Math
Imports System.IO
Imports Microsoft.VisualBasic
Imports NationalInstruments
Imports NationalInstruments.NI4882




Partial Module modChannel


    ''' <summary>
    ''' Per-group channel counts for extended groups; ChannelInitChNum reads element 0 whenever
    ''' giChGrpTotal_ExtGrp_Cnt is positive, so the array must be allocated by then.
    ''' </summary>
    Public arrgiChGrpTotal_ExtGrp_ChNoList() As Integer
    ''' <summary>
    ''' Recorded header rows, stored as DGV_CHINFO_ROW_BASE plus the row index, so any value below
    ''' the base marks a free slot; 101 entries, indexed in step with the color array below.
    ''' </summary>
    Public arrgiDgvChInfoBkColorRows(100) As Integer
    Public arrgcolorDgvChInfoDefBkColor(100) As Color

    ''' <summary>
    ''' Accepts a six-character numeric password and finds the dealer-code table entry whose
    ''' characters 4 to 9 equal it. If found, it stores that entry's decoded code in the INI file
    ''' and re-evaluates the enable state from the flash image. Returns True in both outcomes;
    ''' success or failure shows only in the message box.
    ''' </summary>
    Public Function SaveDealerCodePsd(ByVal strPsd As String) As Boolean
        Dim strDealerCodePart As String
        Dim strDealerCode As String
        Dim i As Integer

        Dim btFind As Boolean = False

        If (Len(strPsd) = 6) And IsNumeric(strPsd) Then
            For i = 0 To arrgstrDealerCodeTbl.Count - 1
                ' Mid is 1-based, so this takes six characters starting at position 4; an entry
                ' shorter than 9 characters yields fewer and cannot match.
                strDealerCodePart = Mid(arrgstrDealerCodeTbl(i), 4, 6)
                If strDealerCodePart = strPsd Then
                    btFind = True
                    Exit For
                End If
            Next
        End If

        If btFind = True Then
            Dim strDirectory As String
            strDirectory = "C:\RadioSoft\"
            If System.IO.Directory.Exists(strDirectory) = False Then
                My.Computer.FileSystem.CreateDirectory(strDirectory)
            End If
            strDirectory = "C:\RadioSoft\PcSoftFile\"
            If System.IO.Directory.Exists(strDirectory) = False Then
                My.Computer.FileSystem.CreateDirectory(strDirectory)
            End If

            ' Exit For left i at the matching index, so this reads the first two characters of
            ' that same entry; "1A", for example, becomes Val("&H1A") = 26 before HexFormat
            ' renders it.
            strDealerCodePart = Mid(arrgstrDealerCodeTbl(i), 1, 2)
            strDealerCode = HexFormat(Val("&H" + strDealerCodePart))

            Dim strSerialFilePath As String = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            SaveItemCfg("DealerCode", strDealerCode, strPsd, strSerialFilePath)

            ' The flash byte passed to JudgeDealerCodeEnable lies at a different offset below
            ' giAPP_ADDR_END for each MCU type, so gbytMcuFlash must already hold the image.
            If gstrMcuSort = "LYCG003" Then
                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 224 - MANUFACTURER_CHAR_CNT + 0))
            Else
                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 11 + 0))
            End If

            MsgBox("启用经销商编号修改成功! " + strDealerCode, vbOKOnly, mstrSoftFace(70))
        Else
            MsgBox("密码错误!", vbCritical, mstrSoftFace(70))
        End If

        Return True
    End Function

    Public Function ChannelInitChNum() As Boolean
        ' And binds tighter than Or, so each model/ID pair is tested as a unit, and the first
        ' matching branch wins. Order matters because branches overlap. Model 196 with ID 19 also
        ' fits the 250 group below, since 19 And &H3F And &HF0 = 16. It still gets
        ' CHANNEL_GROUP_CH_CNT_200, because that earlier branch is tested first.
        If (gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F) = 19) Or _
            (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 33) Or _
            (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = 18) Then '对讲类 每组可配置80个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_80
        ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = 23) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F) = 21) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F) = 26) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 20) Or _
            (gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F) = 24) Then '对讲类 每组可配置16个频道
            giChannelGrpChCnt = 16
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 19) Or _
               (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 28) Then '对讲类 每组可配置200个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_200
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 27) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 24) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 45) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 25) Then
            giChannelGrpChCnt = 250
        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = 34) Then
            giChannelGrpChCnt = 250

        ElseIf (gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) Then
            giChannelGrpChCnt = 250

        ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = 20) Then '对讲类 每组可配置160个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_160

        ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = 19) Then '对讲类 每组可配置160个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_160

        ElseIf (gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = 21) Then
            giChannelGrpChCnt = 250

        ElseIf (gi_RADIO_MODEL = 200) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then '对讲类 每组可配置199个频道
            giChannelGrpChCnt = 199

        ElseIf (gi_RADIO_MODEL = 208) And ((gbytRadioIdLow_Cfg And &H3F) = 18) Then '对讲类 每组可配置80个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_80

        ElseIf ((gi_RADIO_MODEL = 180) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 185) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 186) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 187) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 188) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 114) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 194) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 194) And ((gbytRadioIdLow_Cfg And &HF0) = 32)) Or _
               ((gi_RADIO_MODEL = 195) And ((gbytRadioIdLow_Cfg And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 192) And (gbytRadioIdLow_Cfg = 18)) Or _
               ((gi_RADIO_MODEL = 193) And (gbytRadioIdLow_Cfg = 18)) Or _
               ((gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 177) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 178) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 199) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 205) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
              ((gi_RADIO_MODEL = 181) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
              ((gi_RADIO_MODEL = 175) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
               ((gi_RADIO_MODEL = 184) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
              ((gi_RADIO_MODEL = 202) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
              ((gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 48)) Or _
              ((gi_RADIO_MODEL = 208) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Or _
              ((gi_RADIO_MODEL = 183) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) Then
            ' In the branch above, &H3F And &HF0 collapses to the mask &H30, so those terms test
            ' only bits 4 and 5, while the plain &HF0 terms test the whole upper nibble.
            giChannelGrpChCnt = 250

        ElseIf (gi_RADIO_MODEL = 115) And (((gbytRadioIdLow_Cfg And &HF0) = 16) Or ((gbytRadioIdLow_Cfg And &HF0) = 32)) Then
            giChannelGrpChCnt = 2

        ElseIf (gi_RADIO_MODEL = 106) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 113) And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            giChannelGrpChCnt = 16

        ElseIf (gi_RADIO_MODEL = 189) And (gbytRadioIdLow_Cfg = 33) Then
            giChannelGrpChCnt = 16

        ElseIf (gi_RADIO_MODEL = 189) And (gbytRadioIdLow_Cfg = 34) Then
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_22


        ElseIf (gi_RADIO_MODEL = 103) And (18 = gbytRadioIdLow_Cfg) Then
            giChannelGrpChCnt = 128

        ElseIf (gi_RADIO_MODEL = 105) And (gbytRadioIdLow_Cfg And &HF0) = 32 Then '对讲类 每组可配置80个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_80

        ElseIf (gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H16) Or _
               (gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H89) Then '对讲类 每组可配置96个频道
            giChannelGrpChCnt = 96


        ElseIf (gi_RADIO_MODEL = 101) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 108) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 109) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
              (gi_RADIO_MODEL = 112) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = 17) Then '对讲类 每组可配置99个频道
            giChannelGrpChCnt = CHANNEL_GROUP_CH_CNT_99
        ElseIf (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg = 19) Then
            ' Model 174 with ID exactly 19 stops here with 32, although 19 And &HF0 = 16 would
            ' also satisfy the next branch.
            giChannelGrpChCnt = 32
        ElseIf (gi_RADIO_MODEL = 118) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 171) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 172) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg And &HF0) = 16 Or _
               (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg And &HF0) = 32 Or _
               (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg And &HF0) = 48 Or _
               (gi_RADIO_MODEL = 174) And (gbytRadioIdLow_Cfg And &HF0) = 64 Or _
               (gi_RADIO_MODEL = 171) And (gbytRadioIdLow_Cfg = 33) Or _
               (gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = 18) Or _
               (gi_RADIO_MODEL = 173) And (gbytRadioIdLow_Cfg = 33) Or _
                 (gi_RADIO_MODEL = 170) And (gbytRadioIdLow_Cfg And &HF0) = 32 Then
            giChannelGrpChCnt = 16
        Else
            ' No model/ID pair matched, so the count comes from the MCU type or the extended group
            ' list, with 199 as the last default.
            If gstrMcuSort = "LYCG003" Then
                giChannelGrpChCnt = giExtChTotal
            Else
                If giChGrpTotal_ExtGrp_Cnt > 0 Then
                    giChannelGrpChCnt = arrgiChGrpTotal_ExtGrp_ChNoList(0)
                Else
                    giChannelGrpChCnt = 199
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Paints row headers iRowFir through iRowLast inclusive; nothing changes when iRowFir exceeds
    ''' iRowLast.
    ''' </summary>
    Public Function ChannelSetHeaderCellBackColor(ByVal color As Color, ByVal iRowFir As Integer, ByVal iRowLast As Integer) As Boolean
        Dim i As Integer

        For i = iRowFir To iRowLast
            frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = color
        Next

        Return True
    End Function

    ''' <summary>
    ''' Restores every header this mechanism recolored earlier, then paints row iRow with color and
    ''' records the row and its earlier color in the next circular slot. It then arms tmrChannel_0
    ''' and sets the tick limit. Any runtime error is reported and returns False.
    ''' </summary>
    Public Function ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(ByVal color As Color, ByVal iRow As Integer, ByVal iMaxTime As Integer) As Boolean
        On Error GoTo err_Inf
        Dim i As Integer
        Dim colorNow As Color

        ' If iRow is already recorded, its live color is the highlight itself, so the loop
        ' replaces it with the stored original.
        colorNow = frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor
        For i = 0 To arrgiDgvChInfoBkColorRows.Count - 1
            If arrgiDgvChInfoBkColorRows(i) >= DGV_CHINFO_ROW_BASE Then
                If ((arrgiDgvChInfoBkColorRows(i) - DGV_CHINFO_ROW_BASE) = iRow) Then
                    colorNow = arrgcolorDgvChInfoDefBkColor(i)
                End If
            End If
        Next

        arrgcolorDgvChInfoDefBkColor(giDgvChInfoBkColorArr) = colorNow

        '恢复旧值
        For i = 0 To arrgiDgvChInfoBkColorRows.Count - 1
            If arrgiDgvChInfoBkColorRows(i) >= DGV_CHINFO_ROW_BASE Then
                frmChannel.dgvChInfo.Rows(arrgiDgvChInfoBkColorRows(i) - DGV_CHINFO_ROW_BASE).HeaderCell.Style.BackColor = arrgcolorDgvChInfoDefBkColor(i)
                ' Zeroing drops the entry below DGV_CHINFO_ROW_BASE, so after this loop only the
                ' slot written below stays recorded.
                arrgiDgvChInfoBkColorRows(i) = 0
            End If
        Next

        frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor = color
        '记录新值
        arrgiDgvChInfoBkColorRows(giDgvChInfoBkColorArr) = DGV_CHINFO_ROW_BASE + iRow   '+5000 避开0的情况

        ' With 101 slots, index 100 advances to 101, which equals Count, so it wraps to 0.
        giDgvChInfoBkColorArr = giDgvChInfoBkColorArr + 1
        If (giDgvChInfoBkColorArr >= arrgiDgvChInfoBkColorRows.Count) Then
            giDgvChInfoBkColorArr = 0
        End If

        ' The tick count restarts for every new highlight; the interval is set only when the timer
        ' is off.
        giDgvChInfoBkColorTmrCnt = 0
        If frmChannel.tmrChannel_0.Enabled = False Then
            frmChannel.tmrChannel_0.Interval = 1000   '定时一秒 每秒处理一次数据
            frmChannel.tmrChannel_0.Enabled = True
        End If
        If iMaxTime = 0 Then
            ' A zero argument falls back to the first channel-config entry if it parses as a
            ' number; a zero there, or a non-numeric entry, leaves 30.
            If IsNumeric(arrgstrTreeList_Channel_Cfg(0)) Then
                iMaxTime = arrgstrTreeList_Channel_Cfg(0)
            End If
        End If
        If iMaxTime = 0 Then
            iMaxTime = 30
        End If

        giDgvChInfoBkColorMaxTime = iMaxTime

        Return True

err_Inf:
        ShowErr("modChannel->ChannelSetHeaderCellBackColor_SetTmrRecoveryTime")
        Return False
    End Function

    ''' <summary>
    ''' Returns 1 unless external receive control is enabled and a table row covers iCh. Column 0
    ''' holds the code, and columns 1 and 2 hold inclusive channel bounds. The first covering row
    ''' wins, so a row (3, 10, 19) maps channel 15 to 3.
    ''' </summary>
    Public Function Channel_DetRxFreCtl(ByVal iCh As Integer) As Integer
        Dim iRet As Integer
        Dim i As Integer

        iRet = &H1

        If gbRxFreExtCtlEnable Then
            For i = 0 To arrgiRxFreExtCtl.GetLength(0) - 1
                If (arrgiRxFreExtCtl(i, 1) <= iCh) And (iCh <= arrgiRxFreExtCtl(i, 2)) Then
                    iRet = arrgiRxFreExtCtl(i, 0)
                    Exit For
                End If
            Next
        End If

        Return iRet
    End Function

    ''' <summary>
    ''' Same lookup as Channel_DetRxFreCtl, against the transmit table and flag.
    ''' </summary>
    Public Function Channel_DetTxFreCtl(ByVal iCh As Integer) As Integer
        Dim iRet As Integer
        Dim i As Integer

        iRet = &H1

        If gbTxFreExtCtlEnable Then
            For i = 0 To arrgiTxFreExtCtl.GetLength(0) - 1
                If (arrgiTxFreExtCtl(i, 1) <= iCh) And (iCh <= arrgiTxFreExtCtl(i, 2)) Then
                    iRet = arrgiTxFreExtCtl(i, 0)
                    Exit For
                End If
            Next
        End If

        Return iRet
    End Function

End Module
