' Loads the read/write password form from radio memory and settings, and lays out its text.
' Initialize runs MeasureCheckBoxCaptions, ApplyLocalizedCaptions and LoadSettings in that order.
' Check box right edges must be recorded before the captions change, because
' AlignCheckBoxCaptions, called from ApplyLocalizedCaptions, moves each box back to its recorded
' edge. _isInitialized is set only when all steps succeed, and RefreshFromMirror reloads only
' after that. Text comparisons in this file ignore case, so model codes such as "LYCG003" match in
' any case.
Option Compare Text

Module DmrRwPsdHelper

'''''''''''''''''''''' 全局/模块级别变量 ''''''''''''''''''''''''

' 芯片00代码RAM地址
Friend ReadOffsetBase As Integer = &H84000
Friend WriteOffsetBase As Integer = &H84FFF
' 窗口已初始化
Friend _isInitialized As Boolean = False

''' <summary>
''' Each array has two rows of 18 bytes, the same length as a BuildPasswordBlock result.
''' </summary>
Public ReadBlocks(1, 17) As Byte
Public WriteBlocks(1, 17) As Byte
Public HintStrings(1) As String
Public MirrorBlocks(1, 17) As Byte

' 复选框文字右边界位置
Private g_aChkCaption As Integer() = New Integer() {-1, -1, -1}

''''''''''''''''''''' 公共函数 ''''''''''''''''''''''

'
' 加入或显示密码提示文字
Public Sub ShowHint(strHint As String)

    If strHint Is Nothing Then Exit Sub
    If strHint = "" Then Exit Sub

    frmDmrRwPsd.txtDmrRwPsd_13.Text = strHint
    ' The caret is put at the start with nothing selected, so a long hint shows from its
    ' beginning.
    frmDmrRwPsd.txtDmrRwPsd_13.SelectionStart = 0
    frmDmrRwPsd.txtDmrRwPsd_13.SelectionLength = 0
    frmDmrRwPsd.lblDmrRwPsd_13.Visible = True
    frmDmrRwPsd.txtDmrRwPsd_13.Visible = True
    frmDmrRwPsd.btnDmrRwPsd_0000.Visible = True
End Sub

'
' 隐藏密码提示文字框
Public Sub HideHint()
    frmDmrRwPsd.lblDmrRwPsd_13.Visible = False
    frmDmrRwPsd.txtDmrRwPsd_13.Visible = False
    frmDmrRwPsd.btnDmrRwPsd_0000.Visible = False
    ' The text is cleared as well, so an earlier hint isn't shown the next time the box is made
    ' visible.
    frmDmrRwPsd.txtDmrRwPsd_13.Text = ""
End Sub

Public Function Initialize() As Boolean
    ' 包括FrmLoad函数在内 的过程中任意控制事件或自定义函数出错
    On Error GoTo errH

    AppState.BeginSession()

    ' This must come before ApplyLocalizedCaptions, whose alignment step relies on the edges
    ' recorded here.
    Call MeasureCheckBoxCaptions()

    Call ApplyLocalizedCaptions()

    Call LoadSettings()

    _isInitialized = True

    AppState.EndSession()
    Return True

errH:
    AppState.EndSession()
    AppLogger.LogError("modDmrRwPsd->DmrRwPsdInitOp  261001_091200")
    Return False
End Function

'
' 将RAM中的设置情况刷新到界面
Public Function LoadSettings() As Boolean
    AppState.BeginSession()

    Dim i As Integer

    ' An out-of-range stored index is reset to 0 in radio memory itself before it is selected; for
    ' example, with 3 items a stored 5 becomes 0.
    If RadioMemory.Mc00Ram(RadioConfig.CompanyModifyEnd + 0) >= frmDmrRwPsd.cboDealerPsd.Items.Count Then RadioMemory.Mc00Ram(RadioConfig.CompanyModifyEnd + 0) = 0
    frmDmrRwPsd.cboDealerPsd.SelectedIndex = RadioMemory.Mc00Ram(RadioConfig.CompanyModifyEnd + 0)
    If RadioConfig.ModelCode = "LYCG003" Then
        Dim DmrProvStyle As String = SettingsStore.GetField("Soft_Cfg", "LycCode_Region")
        ' An empty setting leaves the box unchecked; otherwise it is checked only if the decoded
        ' text equals "LCQ", the separator and "LYC".
        If DmrProvStyle = "" Then
            frmDmrRwPsd.chkDmrRwPsd_2.Checked = False
        Else
            DmrProvStyle = CodeDecryptor.Decode(DmrProvStyle)
            If DmrProvStyle = _
            "LCQ" & CodeSuffixes.RegionSeparator & "LYC" Then
                frmDmrRwPsd.chkDmrRwPsd_2.Checked = True
            Else
                frmDmrRwPsd.chkDmrRwPsd_2.Checked = False
            End If
        End If
    Else
        Dim strTmp As String = SettingsStore.GetField("Config", "LcqQY")
        Dim dmrNum As String = SettingsStore.GetField("SoftAdj", "0")
        dmrNum = Trim(dmrNum)
        ' A blank field (Nothing compares equal to an empty string) or the text "Error" keeps the
        ' current region code; the same rule applies to fields 0 to 4.
        If dmrNum = Nothing Or dmrNum = "Error" Then
        Else
            ResourceStrings.RegionCodes(0) = dmrNum
        End If
        dmrNum = SettingsStore.GetField("SoftAdj", "1")
        dmrNum = Trim(dmrNum)
        If dmrNum = Nothing Or dmrNum = "Error" Then
        Else
            ResourceStrings.RegionCodes(1) = dmrNum
        End If
        dmrNum = SettingsStore.GetField("SoftAdj", "2")
        dmrNum = Trim(dmrNum)
        If dmrNum = Nothing Or dmrNum = "Error" Then
        Else
            ResourceStrings.RegionCodes(2) = dmrNum
        End If
        dmrNum = SettingsStore.GetField("SoftAdj", "3")
        dmrNum = Trim(dmrNum)
        If dmrNum = Nothing Or dmrNum = "Error" Then
        Else
            ResourceStrings.RegionCodes(3) = dmrNum
        End If
        dmrNum = SettingsStore.GetField("SoftAdj", "4")
        dmrNum = Trim(dmrNum)
        If dmrNum = Nothing Or dmrNum = "Error" Then
        Else
            ResourceStrings.RegionCodes(4) = dmrNum
        End If
    End If

    ' 显示 厂商密码
    Dim strMsg As String

    If Not RadioConfig.ModelCode = "LYCG003" Then
        Dim i2 As Integer
        strMsg = ""
        i2 = 0
        ' Up to 8 bytes at offset &H88 are shown as decimal digits, stopping at the first byte of
        ' 10 or more; for example, bytes 1, 2, 3, 255 give "123".
        Do While i2 <= 7
            ' 数字大于9时结束
            If RadioMemory.Mc00Ram(ReadOffsetBase + &H88 + i2) >= 10 Then
                Exit Do
            Else
                strMsg = strMsg + CStr(RadioMemory.Mc00Ram(ReadOffsetBase + &H88 + i2))
            End If
            i2 = i2 + 1
        Loop
        frmDmrRwPsd.txtDmrRwPsd_6.Text = strMsg
    End If
    ' 显示 厂商密码
    If Not RadioConfig.ModelCode = "LYCG003" Then
        strMsg = ""
        i = 0
        ' The same digit scan, from offset &H80, fills the second text box.
        Do While i <= 7
            ' 数字大于9时结束
            If RadioMemory.Mc00Ram(ReadOffsetBase + &H80 + i) >= 10 Then
                Exit Do
            Else
                strMsg = strMsg + CStr(RadioMemory.Mc00Ram(ReadOffsetBase + &H80 + i))
            End If
            i = i + 1
        Loop

        frmDmrRwPsd.txtDmrRwPsd_7.Text = strMsg
    End If

    Call LoadCodeText()

    AppState.EndSession()
    LoadSettings = True
End Function

'
' 刷新代码文字
'
Public Function LoadCodeText() As Boolean

    frmDmrRwPsd.txtDmrRwPsd_8.Text = AppStartup.DecodeText(RadioConfig.CompanyModifyAddr, 255)

    LoadCodeText = True
End Function

'
' 初始化窗口文字
Public Function ApplyLocalizedCaptions() As Boolean

    frmDmrRwPsd.Text = ResourceStrings.LangText(960)

    frmDmrRwPsd.grbSmConfig_0.Text = ResourceStrings.LangText(1436)
    frmDmrRwPsd.lblDmrRwPsd_8.Text = ResourceStrings.LangText(1437)
    frmDmrRwPsd.lblDmrRwPsd_9.Text = ResourceStrings.LangText(1438)
    frmDmrRwPsd.lblDmrRwPsd_10.Text = ResourceStrings.LangText(1439)
    frmDmrRwPsd.lblDmrRwPsd_11.Text = ResourceStrings.LangText(1440)
    frmDmrRwPsd.chkDmrRwPsd_2.Text = ResourceStrings.LangText(1441)

    ' When the menu is locked, group 3 is hidden, but its caption below is still set.
    If RadioConfig.IsMenuLocked Then
        frmDmrRwPsd.grbSmConfig_2.Text = ResourceStrings.LangText(955)
        frmDmrRwPsd.lblDmrRwPsd_0.Text = ResourceStrings.LangText(955)
        frmDmrRwPsd.chkDmrRwPsd_0.Text = ResourceStrings.LangText(956)
        frmDmrRwPsd.lblDmrRwPsd_2.Text = ResourceStrings.LangText(957)
        frmDmrRwPsd.grbSmConfig_3.Visible = False
    Else
        frmDmrRwPsd.grbSmConfig_2.Text = ResourceStrings.LangText(961)
        frmDmrRwPsd.lblDmrRwPsd_0.Text = ResourceStrings.LangText(961)
        frmDmrRwPsd.chkDmrRwPsd_0.Text = ResourceStrings.LangText(962)
        frmDmrRwPsd.lblDmrRwPsd_2.Text = ResourceStrings.LangText(963)
    End If
    frmDmrRwPsd.grbSmConfig_3.Text = ResourceStrings.LangText(964)
    frmDmrRwPsd.lblDmrRwPsd_1.Text = ResourceStrings.LangText(964)
    frmDmrRwPsd.chkDmrRwPsd_1.Text = ResourceStrings.LangText(965)
    frmDmrRwPsd.lblDmrRwPsd_3.Text = ResourceStrings.LangText(966)

    frmDmrRwPsd.lblDmrRwPsd_6.Text = ResourceStrings.LangText(968)
    frmDmrRwPsd.lblDmrRwPsd_7.Text = ResourceStrings.LangText(969)

    frmDmrRwPsd.lblDmrRwPsd_900.Text = ResourceStrings.LangText(1055)

    ' Alignment runs after the language adjustment so that it sees the final caption widths.
    HexParser.AdjustLanguage(frmDmrRwPsd, 3)

    Call AlignCheckBoxCaptions()

    ' The box appears for model &HB4 with flag high nibble 1, or for a scan mode index from 1 to
    ' 8, which also becomes its maximum length. Otherwise its visibility is left unchanged.
    If VersionCheck.ModelId = &HB4 And (VersionCheck.ModelFlags And &HF0) = &H10 Then
        frmDmrRwPsd.lblDmrRwPsd_6.Visible = True
        frmDmrRwPsd.txtDmrRwPsd_6.Visible = True
    ElseIf RadioConfig.ScanModeIndex > 0 And RadioConfig.ScanModeIndex <= 8 Then
        frmDmrRwPsd.lblDmrRwPsd_6.Visible = True
        frmDmrRwPsd.txtDmrRwPsd_6.Visible = True
        frmDmrRwPsd.txtDmrRwPsd_6.MaxLength = RadioConfig.ScanModeIndex
    End If
    ' 清空所有列表
    frmDmrRwPsd.cboDmrRwPsd_0.Items.Clear()
    frmDmrRwPsd.cboDmrRwPsd_1.Items.Clear()
    frmDmrRwPsd.cboDmrRwPsd_2.Items.Clear()
    ' 初始化省份表
    Dim i1 As Integer
    ' Adds 194 province entries, from text ids 1900 to 2093.
    For i1 = 1900 To 2093
        frmDmrRwPsd.cboDmrRwPsd_0.Items.Add(ResourceStrings.LangText(i1))
    Next i1

    frmDmrRwPsd.cboDmrRwPsd_0.SelectedIndex = 0
    ' 国家与地区表
    Dim i2 As Integer
    ' Adds 34 entries, the same count as the tables in LoadCityTable.
    For i2 = 2120 To 2153
        frmDmrRwPsd.cboDmrRwPsd_1.Items.Add(ResourceStrings.LangText(i2))
    Next i2
    ' 是否隐藏 对讲密码的各自设置
    If RadioConfig.IsVoiceAnnounceEnabled Then
        frmDmrRwPsd.grbSmConfig_0.Visible = False
    Else
        frmDmrRwPsd.grbSmConfig_0.Visible = True
    End If

    ' For this model the group is shrunk and, unless write-protected, hidden, overriding the
    ' choice made just above.
    If RadioConfig.ModelCode = "LYCG003" Then
        frmDmrRwPsd.grbSmConfig_0.Height = 49
        If RadioConfig.IsWriteProtected = False Then
            frmDmrRwPsd.grbSmConfig_0.Visible = False
        End If
    End If

    ApplyLocalizedCaptions = True

End Function


Friend Function MeasureCheckBoxCaptions() As Boolean

    On Error GoTo errH

    ' 记录复选框文字的右边界
    Dim iChk As Integer
    For iChk = 0 To 2

        ' An entry of -1 means not yet measured, and -2 means the control was missing or not
        ' auto-sized. Both are below zero, so they are retried on every call, and only a recorded
        ' right edge stays.
        If g_aChkCaption(iChk) < 0 Then

            Dim ctl2Chk As CheckBox

            Dim ctlName As String
            ctlName = "chkDmrRwPsd_" & CStr(iChk)
            ' The search includes nested containers, so a box inside a group box is still found.
            Dim ctlArr As Control() = frmDmrRwPsd.Controls.Find(ctlName, True)
            If (ctlArr IsNot Nothing) AndAlso (ctlArr.Length > 0) Then
                ctl2Chk = TryCast(ctlArr(0), CheckBox)
            Else
                ctl2Chk = Nothing
            End If

            ' 控件存在 且 控件自动调整大小, 则取控件位置
            If (ctl2Chk IsNot Nothing) AndAlso (ctl2Chk.AutoSize) Then
                g_aChkCaption(iChk) = ctl2Chk.Right
            Else
                g_aChkCaption(iChk) = -2
            End If

        End If

    Next iChk

    Return True

errH:
    AppLogger.LogError("modDmrRwPsd->DmrRwPsd_ChkCaptionCapture  261001_175501")
    Return False
End Function


Friend Function AlignCheckBoxCaptions() As Boolean

    Dim nCtlMoved As Integer
    ' 包括FrmLoad函数在内 的过程中任意控制事件或自定义函数出错
    On Error GoTo errH

    Dim i As Integer
    For i = 0 To 2

        If g_aChkCaption(i) > 0 Then
            Dim ctl2Chk As CheckBox

            Dim ctlName As String
            ctlName = "chkDmrRwPsd_" & CStr(i)
            Dim ctlArr As Control() = frmDmrRwPsd.Controls.Find(ctlName, True)
            If (ctlArr IsNot Nothing) AndAlso (ctlArr.Length > 0) Then
                ctl2Chk = TryCast(ctlArr(0), CheckBox)
            Else
                ctl2Chk = Nothing
            End If

            ' The box is moved so its right edge returns to the recorded one, but only if the new
            ' Left is at least 8. For example, an edge of 120 and a width of 90 give Left 30,
            ' while a width of 115 would give 5 and the box stays put.
            If (ctl2Chk IsNot Nothing) AndAlso (g_aChkCaption(i) - ctl2Chk.Width >= 8) Then
                ' 控件存在 且 要移动的距离不小于8
                ctl2Chk.Left = g_aChkCaption(i) - ctl2Chk.Width
                nCtlMoved += 1
            End If

        End If
    Next i

    ' Returns True only if at least one box moved.
    Return (nCtlMoved > 0)

errH:
    AppLogger.LogError("modDmrRwPsd->DmrRwPsd_AlignChkCaptions  261001_175502")
    Return False
End Function

'
'设置城市表
'
Public Function LoadCityTable(iProvIndex As Integer) As Boolean
    On Error GoTo errH
    Dim iCityCount, iProvSeek, iCitySeek As Integer
    ' Both tables have 34 entries, indexed by iProvIndex. An index outside 0–33 raises an error,
    ' which is logged and returns False after the list has been cleared.
    Dim str10ProvCitys As String() = New String() {"0", "0", "0", "0", "11", "11", "14", "8", "12", "13", "11", "17", "9", "11", "17", "17", "12", "13", "21", "2", "18", "4", "8", "10", "12", "1", "2", "9", "14", "1", "5", "2", "0", "0"}
    Dim str10ProvCityseeks As String() = New String() {"0", "0", "0", "0", "2160", "2171", "2182", "2196", "2204", "2216", "2229", "2240", "2257", "2266", "2277", "2294", "2311", "2323", "2336", "2357", "2359", "2377", "2381", "2389", "2399", "2411", "2412", "2414", "2423", "2437", "2438", "2443", "0", "0"}
    frmDmrRwPsd.cboDmrRwPsd_2.Items.Clear()

    iCityCount = CInt(str10ProvCitys(iProvIndex))
    ' The start ids run on without gaps: index 4 gives 11 cities from text ids 2160 to 2170, and
    ' index 5 starts at 2171.
    iCitySeek = CInt(str10ProvCityseeks(iProvIndex))

    Select Case iCityCount
        Case 0
            ' With no cities, the list stays empty and disabled.
            frmDmrRwPsd.cboDmrRwPsd_2.Enabled = False
        Case Else
            frmDmrRwPsd.cboDmrRwPsd_2.Enabled = True
            For iProvSeek = 0 To iCityCount - 1
                ' 2160起填入城市名
                frmDmrRwPsd.cboDmrRwPsd_2.Items.Add(ResourceStrings.LangText(iCitySeek + iProvSeek))
            Next iProvSeek
    End Select
    LoadCityTable = True
    Exit Function
errH:
    AppLogger.LogError("modDmrRwPsd->DmrSetCityTbl  261001_091204")
    LoadCityTable = False
End Function

' 刷新
Friend Sub RefreshFromMirror()
    On Error GoTo errH

    ' Both the mode gate and this module's own flag must be set, so nothing is reloaded before
    ' Initialize has finished.
    If Not ModeGate.IsInitialized Then Exit Sub
    If Not _isInitialized Then Exit Sub

    Call LoadSettings()
    Exit Sub
errH:
    AppLogger.LogError("modDmrRwPsd->DmrRwPsd_RefreshFromMirror  261001_091205")
End Sub

End Module
