''' <summary>
''' Sets the captions of the parameter adjust form frmAdjPara in the language chosen by gintLangSel,
''' and also holds three shared integers and a set of grid and buffer functions for the special
''' frequency list. ShowAdjParaFace is the only member with a body: it picks one of three caption
''' sets (simplified Chinese, traditional Chinese or English) and writes it onto the same controls
''' in the same order. The other functions ignore their arguments and return False or an empty
''' string, and nothing in this module reads or writes the three integers.
''' </summary>
Module modAdjPara

    ''' <summary>
    ''' Public module-level integer visible to the rest of the program; no code in this module reads
    ''' or assigns it, so its value comes from elsewhere or stays at the default 0.
    ''' </summary>
    Public giSpeFreListColArr As Integer
    Public giSpeFreListRowArr As Integer
    Public giSpeFreListRowBkColor As Integer

    ''' <summary>
    ''' Returns False for every call and touches no state, so a caller testing the result always
    ''' sees the False branch.
    ''' </summary>
    Public Function AdjParaInitOp() As Boolean
        Return False
    End Function

    Public Function AdjParaFetchConfig() As Boolean
        Return False
    End Function

    Public Function AdjParaInitSpeFreGrid() As Boolean
        Return False
    End Function

    Public Function AdjParaDatToSpeFreGridShow() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' iRow and iCol are not read; the result is False for any cell.
    ''' </summary>
    Public Function AdjParaSpeFreGridClickResp(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns an empty string for any iRow, including negative or out-of-range values, because the
    ''' argument is never used.
    ''' </summary>
    Public Function AdjParaSpeFreBufToShow(ByVal iRow As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' Neither iRow nor strFre is read or stored; the call always yields False.
    ''' </summary>
    Public Function AdjParaSpeFreShowToBuf(ByVal iRow As Integer, ByVal strFre As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Chooses a caption set with gintLangSel and writes it onto the controls of frmAdjPara. It
    ''' works through the default form instance, so the captions land on that instance. It needs at
    ''' least four tab pages in tabctlAdjPara, because Item(0) to Item(3) are read by index and a
    ''' missing page throws. It returns True once any case has run.
    ''' </summary>
    Public Function ShowAdjParaFace() As Boolean
        Select Case gintLangSel
            ' Value 1 selects the simplified Chinese captions.
            Case 1
                With frmAdjPara
                    .Text = "参数调节"
                    ' Tab pages are addressed by position, so reordering the pages in the designer
                    ' moves these captions with the index, not with the page's content.
                    .tabctlAdjPara.TabPages.Item(0).Text = "选项配置"
                    .tabctlAdjPara.TabPages.Item(1).Text = "RDA1846S参数1"
                    .tabctlAdjPara.TabPages.Item(2).Text = "RDA1846S参数2"
                    .tabctlAdjPara.TabPages.Item(3).Text = "相关参数"
                    .grbAdjPara_1.Text = "声控VOX"
                    .grbAdjPara_2.Text = "老化参数"
                    .grbAdjPara_3.Text = "其它参数"
                    .grbAdjPara_3.Text = "6.5MHz调试参数"
                    .lblAdjPara_22.Text = "声控VOX"
                    .btnAdjPara_1.Text = "默认"
                    .lblAdjPara_23.Text = "时间长度"
                    .lblAdjPara_24.Text = "发射时间"
                    .lblAdjPara_25.Text = "接收时间"
                    .lblAdjPara_26.Text = "RDA1846S晶体频率"
                    .lblAdjPara_27.Text = "保留前次亚音状态"
                    .lblAdjPara_28.Text = "收音机工作频率"
                    ' This label is set to an empty string in all three language cases, so it
                    ' shows no text whatever the language.
                    .lblAdjPara_29.Text = ""
                    .lblAdjPara_30.Text = "语音片种类"
                    .lblAdjPara_31.Text = "发射时禁止检测电压"
                    .lblAdjPara_32.Text = "遥弊(禁接收发射)只是禁发"
                    ' Five labels in a row get the identical caption here; the English case gives
                    ' them only the bracketed part of it.
                    .lblAdjPara_33.Text = "混合模拟时间[80]"
                    .lblAdjPara_34.Text = "混合模拟时间[80]"
                    .lblAdjPara_35.Text = "混合模拟时间[80]"
                    .lblAdjPara_36.Text = "混合模拟时间[80]"
                    .lblAdjPara_37.Text = "混合模拟时间[80]"
                    .tp_RDA_Sql.Text = "静噪"
                    ' lblAdjPara_0 to lblAdjPara_19 take the same four captions over and over,
                    ' wide open, wide close, narrow open, narrow close, so the twenty labels form
                    ' five groups of four. A label added to a group must follow this pattern in
                    ' every language case.
                    .lblAdjPara_0.Text = "宽带开启"
                    .lblAdjPara_1.Text = "宽带关闭"
                    .lblAdjPara_2.Text = "窄带开启"
                    .lblAdjPara_3.Text = "窄带关闭"
                    .lblAdjPara_4.Text = "宽带开启"
                    .lblAdjPara_5.Text = "宽带关闭"
                    .lblAdjPara_6.Text = "窄带开启"
                    .lblAdjPara_7.Text = "窄带关闭"
                    .lblAdjPara_8.Text = "宽带开启"
                    .lblAdjPara_9.Text = "宽带关闭"
                    .lblAdjPara_10.Text = "窄带开启"
                    .lblAdjPara_11.Text = "窄带关闭"
                    .lblAdjPara_12.Text = "宽带开启"
                    .lblAdjPara_13.Text = "宽带关闭"
                    .lblAdjPara_14.Text = "窄带开启"
                    .lblAdjPara_15.Text = "窄带关闭"
                    .lblAdjPara_16.Text = "宽带开启"
                    .lblAdjPara_17.Text = "宽带关闭"
                    .lblAdjPara_18.Text = "窄带开启"
                    .lblAdjPara_19.Text = "窄带关闭"
                    ' Group box captions are set after the labels; the order does not matter
                    ' because each assignment only changes one control's Text.
                    .grbAdjPara_4.Text = "静噪级别差值[增加]"
                    .grbAdjPara_5.Text = "SQL参数"
                    .grbAdjPara_6.Text = "SQ检测时间"
                    .grbAdjPara_7.Text = "静噪检测阀值"
                    .grbAdjPara_8.Text = "检测开关"
                    .grbAdjPara_9.Text = "接收响应和频偏"
                    .lblAdjPara_38.Text = "44H[数字声音增益]"
                    .lblAdjPara_39.Text = "DTMF/两音的发码音量"
                    .lblAdjPara_40.Text = "CV Dev[粗调]"
                    .lblAdjPara_41.Text = "CV Dev[细调]"
                    .lblAdjPara_42.Text = "亚音频偏"
                    .grbAdjPara_10.Text = "模拟/数字音量参数"
                    ' grbAdjPara_0 is captioned last among the group boxes but holds the first
                    ' index; the numbers in the control names do not follow the order of the
                    ' captions.
                    .grbAdjPara_0.Text = "RDA1846S特殊频点"
                    .lblAdjPara_20.Text = "宽带正差"
                    .lblAdjPara_21.Text = "窄带正差"
                    .lblAdjPara_44.Text = "启用6.5MHz的处理"
                    .lblAdjPara_45.Text = "报号RSSI值[仅调试用]"
                    .lblAdjPara_43.Text = "启用比较的门限值"
                End With
            ' Value 2 selects the traditional Chinese captions, which cover exactly the same
            ' controls as case 1, so a control added to one case must be added to the others.
            Case 2
                With frmAdjPara
                    .Text = "參數調節"
                    .tabctlAdjPara.TabPages.Item(0).Text = "選項配置"
                    .tabctlAdjPara.TabPages.Item(1).Text = "RDA1846S參數1"
                    .tabctlAdjPara.TabPages.Item(2).Text = "RDA1846S參數2"
                    .tabctlAdjPara.TabPages.Item(3).Text = "相关參數"
                    .grbAdjPara_1.Text = "聲控VOX"
                    .grbAdjPara_2.Text = "老化參數"
                    .grbAdjPara_3.Text = "其他參數"
                    .grbAdjPara_3.Text = "6.5MHz調試參數"
                    .lblAdjPara_22.Text = "聲控VOX"
                    .btnAdjPara_1.Text = "默認"
                    .lblAdjPara_23.Text = "時間長度"
                    .lblAdjPara_24.Text = "發射時間"
                    .lblAdjPara_25.Text = "接收時間"
                    .lblAdjPara_26.Text = "RDA1846S晶體頻率"
                    .lblAdjPara_27.Text = "保留前次亞音狀態"
                    .lblAdjPara_28.Text = "收音機工作頻率"
                    .lblAdjPara_29.Text = ""
                    .lblAdjPara_30.Text = "語音片種類"
                    .lblAdjPara_31.Text = "發射時禁止檢測電壓"
                    .lblAdjPara_32.Text = "遙弊(禁接收發射)只是禁發"
                    .lblAdjPara_33.Text = "混合模擬時間[80]"
                    .lblAdjPara_34.Text = "混合模擬時間[80]"
                    .lblAdjPara_35.Text = "混合模擬時間[80]"
                    .lblAdjPara_36.Text = "混合模擬時間[80]"
                    .lblAdjPara_37.Text = "混合模擬時間[80]"
                    .tp_RDA_Sql.Text = "靜噪"
                    .lblAdjPara_0.Text = "寬頻開啟"
                    .lblAdjPara_1.Text = "寬頻關閉"
                    .lblAdjPara_2.Text = "窄帶開啟"
                    .lblAdjPara_3.Text = "窄帶關閉"
                    .lblAdjPara_4.Text = "寬頻開啟"
                    .lblAdjPara_5.Text = "寬頻關閉"
                    .lblAdjPara_6.Text = "窄帶開啟"
                    .lblAdjPara_7.Text = "窄帶關閉"
                    .lblAdjPara_8.Text = "寬頻開啟"
                    .lblAdjPara_9.Text = "寬頻關閉"
                    .lblAdjPara_10.Text = "窄帶開啟"
                    .lblAdjPara_11.Text = "窄帶關閉"
                    .lblAdjPara_12.Text = "寬頻開啟"
                    .lblAdjPara_13.Text = "寬頻關閉"
                    .lblAdjPara_14.Text = "窄帶開啟"
                    .lblAdjPara_15.Text = "窄帶關閉"
                    .lblAdjPara_16.Text = "寬頻開啟"
                    .lblAdjPara_17.Text = "寬頻關閉"
                    .lblAdjPara_18.Text = "窄帶開啟"
                    .lblAdjPara_19.Text = "窄帶關閉"
                    .grbAdjPara_4.Text = "靜噪級別差值[增加]"
                    .grbAdjPara_5.Text = "SQL參數"
                    .grbAdjPara_6.Text = "SQ檢測時間"
                    .grbAdjPara_7.Text = "靜噪檢測閥值"
                    .grbAdjPara_8.Text = "檢測開關"
                    .grbAdjPara_9.Text = "接收回應和頻偏"
                    .lblAdjPara_38.Text = "44H[數位聲音增益]"
                    .lblAdjPara_39.Text = "DTMF/兩音的發碼音量"
                    .lblAdjPara_40.Text = "CV Dev[粗調]"
                    .lblAdjPara_41.Text = "CV Dev[細調]"
                    .lblAdjPara_42.Text = "亞音頻偏"
                    .grbAdjPara_10.Text = "類比/數位音量參數"
                    .grbAdjPara_0.Text = "RDA1846S特殊頻點"
                    .lblAdjPara_20.Text = "寬頻正差"
                    .lblAdjPara_21.Text = "窄帶正差"
                    .lblAdjPara_44.Text = "啟用6.5MHz的處理"
                    .lblAdjPara_45.Text = "報號RSSI值[僅調試用]"
                    .lblAdjPara_43.Text = "啟用比較的門限值"
                End With
            ' Every other value of gintLangSel, including 0 and any number above 2, falls here and
            ' gives English captions.
            Case Else
                With frmAdjPara
                    .Text = "Parameter Adjust"
                    .tabctlAdjPara.TabPages.Item(0).Text = "Option"
                    .tabctlAdjPara.TabPages.Item(1).Text = "RDA1846S Para 1"
                    .tabctlAdjPara.TabPages.Item(2).Text = "RDA1846S Para 2"
                    .tabctlAdjPara.TabPages.Item(3).Text = "Config"
                    .grbAdjPara_1.Text = "VOX"
                    .grbAdjPara_2.Text = "Aging Para"
                    .grbAdjPara_3.Text = "Others Para"
                    .grbAdjPara_3.Text = "6.5MHz Adj Para"
                    .lblAdjPara_22.Text = "VOX"
                    .btnAdjPara_1.Text = "Def"
                    .lblAdjPara_23.Text = "Time"
                    .lblAdjPara_24.Text = "Tx"
                    .lblAdjPara_25.Text = "Rx"
                    .lblAdjPara_26.Text = "RDA1846S Crystal Fre"
                    .lblAdjPara_27.Text = "Ctdcs Ramain Flag"
                    .lblAdjPara_28.Text = "Radio Fre"
                    .lblAdjPara_29.Text = ""
                    .lblAdjPara_30.Text = "An Chip Sort"
                    .lblAdjPara_31.Text = "Forbid Det Voltage When Tx"
                    .lblAdjPara_32.Text = "Stun(Rx/Tx)Is Only Forbid"
                    ' The English case drops the descriptive text and keeps only the bracketed
                    ' value for these five labels.
                    .lblAdjPara_33.Text = "[80]"
                    .lblAdjPara_34.Text = "[80]"
                    .lblAdjPara_35.Text = "[80]"
                    .lblAdjPara_36.Text = "[80]"
                    .lblAdjPara_37.Text = "[80]"
                    .tp_RDA_Sql.Text = "Squelch"
                    .lblAdjPara_0.Text = "Wide Open"
                    .lblAdjPara_1.Text = "Wide Close"
                    .lblAdjPara_2.Text = "Narr Open"
                    .lblAdjPara_3.Text = "Narr Close"
                    .lblAdjPara_4.Text = "Wide Open"
                    .lblAdjPara_5.Text = "Wide Close"
                    .lblAdjPara_6.Text = "Narr Open"
                    .lblAdjPara_7.Text = "Narr Close"
                    .lblAdjPara_8.Text = "Wide Open"
                    .lblAdjPara_9.Text = "Wide Close"
                    .lblAdjPara_10.Text = "Narr Open"
                    .lblAdjPara_11.Text = "Narr Close"
                    .lblAdjPara_12.Text = "Wide Open"
                    .lblAdjPara_13.Text = "Wide Close"
                    .lblAdjPara_14.Text = "Narr Open"
                    .lblAdjPara_15.Text = "Narr Close"
                    .lblAdjPara_16.Text = "Wide Open"
                    .lblAdjPara_17.Text = "Wide Close"
                    .lblAdjPara_18.Text = "Narr Open"
                    .lblAdjPara_19.Text = "Narr Close"
                    .grbAdjPara_4.Text = "Squelch Level Space[Add]"
                    .grbAdjPara_5.Text = "SQL Para"
                    .grbAdjPara_6.Text = "SQ Det Time"
                    .grbAdjPara_7.Text = "SQ Threshold"
                    .grbAdjPara_8.Text = "SQ Switch"
                    .grbAdjPara_9.Text = "Rx Resp/Dev"
                    .lblAdjPara_38.Text = "44H[Dig Voice Gain]"
                    .lblAdjPara_39.Text = "DTMF/TT Volume"
                    .lblAdjPara_40.Text = "CV Dev[Coar]"
                    .lblAdjPara_41.Text = "CV Dev[Fine]"
                    .lblAdjPara_42.Text = "CTDCS Dev"
                    .grbAdjPara_10.Text = "Analog/Digital Volume"
                    .grbAdjPara_0.Text = "RDA1846S Special Fre"
                    .lblAdjPara_20.Text = "Wide Sub"
                    .lblAdjPara_21.Text = "Narr Sub"
                    .lblAdjPara_44.Text = "Enable 6.5MHz Solve"
                    .lblAdjPara_45.Text = "AN RSSI[Use Adj]"
                    .lblAdjPara_43.Text = "Compare Threshold"
                End With
        End Select
        ' True is returned for every language value; no branch reports failure, and an exception
        ' from a missing control or tab page leaves the function before this line.
        Return True
    End Function
End Module
