' Fills the radio-information form from the in-memory flash image and writes user edits back into
' that image, using SoftAdjModule.FlashImage as the shared buffer addressed through offsets from
' ChannelParameters. InitializeRadioInfo runs ApplyLabelTexts first, which sets captions and
' layout and sets MultiMain.IsFormReady, and then RefreshRadioInfoPanel, whose LoadFrequencyRanges
' reads that flag, so the two must stay in this order. Text fields share one byte encoding: one
' byte for printable ASCII and two bytes for CJK characters offset by 80. ReadBufferString reads
' it and WriteEncodedString writes it. Per-channel helpers pack scan frequency, scan group, CTDCS
' degree, CTDCS code and an encoded special code into channel records, while the report helpers
' fill ReportBuilder.reportLines. Option Compare Text makes every String = and <> comparison here
' case-insensitive, so "bmp" matches "BMP" and "true" matches "True".
Option Compare Text

''' <summary>
''' As a Module, all of these members are shared and can be called from elsewhere in the program
''' without a qualifier, and its public fields keep their values between calls.
''' </summary>
Module RadioInfoScreen
    ''' <summary>
    ''' These four constants are the masks for the four CTDCS code bytes. SetCtdcsCode XORs byte 0
    ''' directly and XORs bytes 1 to 3 after subtracting the scrambled byte 0 and a fixed per-byte
    ''' offset. GetCtdcsCode XORs the stored bytes and adds back the same amounts. Changing any of
    ''' them makes codes already stored in an image decode to different text.
    ''' </summary>
    Public Const CTDCS_XOR_DAT_1 As Integer = 166
    Public Const CTDCS_XOR_DAT_2 As Integer = 28
    Public Const CTDCS_XOR_DAT_3 As Integer = 196
    Public Const CTDCS_XOR_DAT_4 As Integer = 93

    ''' <summary>
    ''' Counts ShowModelNameLabel calls made while showing is allowed. The label appears only from
    ''' the fourth counted call on, and nothing in this module resets the count.
    ''' </summary>
    Public _modelNameShowCount As Integer

    ''' <summary>
    ''' ANSI INI reader used by MatchConfigFile. It copies the value, or lpDefault when the key or
    ''' file is missing, into the preallocated lpReturnedString buffer and ends it with a null
    ''' character.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    '=============================================================================================================
    '    函数名称: Boolean InitializeRadioInfo(Void)
    '    功能说明:　函数执行公共初始化并设置参数信息页面数据
    '              InitializeRadioInfo=True, 执行成功, InitializeRadioInfo=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.06.29-日        星期日
    '=============================================================================================================
    Function InitializeRadioInfo() As Boolean
        ' A run-time error raised here, or inside ApplyLabelTexts or RefreshRadioInfoPanel
        ' (neither has a handler of its own), jumps to the label below, so the caller gets False
        ' after the error hint.
        On Error GoTo InitializeRadioInfo_Error

        ' This call is paired with a DecrementOptMask on both exits of this function.
        ' ApplyLabelTexts must run before RefreshRadioInfoPanel because it sets
        ' MultiMain.IsFormReady, which LoadFrequencyRanges reads to decide whether the second
        ' frequency range is replaced by its fixed single-range values.
        MultiMain.IncrementOptMask()

        '初始化信息
        ApplyLabelTexts()

        '显示信息
        RefreshRadioInfoPanel()

        MultiMain.DecrementOptMask()
        Return True

' Error exit: the mask is released first, then ShowErrorHint receives a fixed location tag naming
' this routine, and the function reports False.
InitializeRadioInfo_Error:
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modRadioInfo->RadioInfoInitOp")
        Return False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean RefreshRadioInfoPanel(Void)
    '    功能说明:　函数显示文本框和复选框信息
    '              RefreshRadioInfoPanel=True, 执行成功, RefreshRadioInfoPanel=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.08.23-二        星期二
    '=============================================================================================================
    Function RefreshRadioInfoPanel() As Boolean

        ' Pushes values stored in the flash image into the form. Frequency ranges, identity text,
        ' the two startup fields and the four primary fields are loaded first; then checkbox and
        ' picture-control visibility is set from DeviceId and ChannelParameters. For
        ' chkRadioInfo_2, later rules in this method override earlier ones: the device table sets
        ' a baseline, and EnableRowPaste and GridFooterTextA can then change it.
        MultiMain.IncrementOptMask()

        ' Both boxes start from the same string-table placeholder, text 1607; no other method in
        ' this module writes them.
        frmRadioInfo.txtRadioInfo_0.Text = StringTable.Texts(1607)
        frmRadioInfo.txtRadioInfo_1.Text = StringTable.Texts(1607)

        '显示工作频率
        LoadFrequencyRanges()

        '显示客户信息
        LoadIdentityText()

        '显示开机信息1
        LoadExtraFieldTexts(1)

        '显示开机信息2
        LoadExtraFieldTexts(2)

        '显示用户密码
        LoadPrimaryFieldTexts(1)
        LoadPrimaryFieldTexts(2)
        LoadPrimaryFieldTexts(3)
        ' Index 4 also loads the 32-byte info field at offset 0x320 unless EnableChannelBackup is
        ' set, so all four calls are needed to fill every primary field on the form.
        LoadPrimaryFieldTexts(4)

        '4环强制允许
        If (DeviceId.ModelByte = &H65 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H66 And Not (DeviceId.VersionByte = &H16 Or DeviceId.VersionByte = &H89) And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H67 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H68 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6B And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6A And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6B And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6C And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6D And (DeviceId.VersionByte And &HF0) = &H10) _
            Or (DeviceId.ModelByte = &H6E And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6F And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H74 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HC0 And DeviceId.VersionByte = &H11) Or (DeviceId.ModelByte = &HC1 And DeviceId.VersionByte = &H11) Or (DeviceId.ModelByte = &H76 And (DeviceId.VersionByte And &HF0) = &H10) Then
            ' Reached for the listed model bytes whose VersionByte upper nibble is exactly 1. For
            ' example, 0x65 with version 0x1A matches because 0x1A And 0xF0 = 0x10. Model 0x66
            ' matches except for versions 0x16 and 0x89, and 0xC0 and 0xC1 match only with version
            ' exactly 0x11. On these devices the option is both cleared and hidden.
            frmRadioInfo.chkRadioInfo_2.Checked = False
            frmRadioInfo.chkRadioInfo_2.Visible = False
        Else
            ' For all other devices the box is shown. Model 0xC4 is also unchecked when the low
            ' six bits of VersionByte are 0x13 or 0x1C and LanguageSubId is 3. For example,
            ' version 0x53 gives 0x53 And 0x3F = 0x13.
            frmRadioInfo.chkRadioInfo_2.Visible = True
            If ((DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H13) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H1C)) AndAlso StringTable.LanguageSubId = 3 Then
                frmRadioInfo.chkRadioInfo_2.Checked = False
            End If
        End If
        ' These settings are applied after the device table, so they win. EnableRowPaste hides the
        ' box whatever the model rules decided, but leaves its checked state alone.
        If ChannelParameters.EnableRowPaste = True Then
            frmRadioInfo.chkRadioInfo_2.Visible = False
        End If
        ' GridFooterTextA is applied inverted: "True" clears the box and "False" checks it. Any
        ' other value, including an empty string, keeps the checked state the device rules left.
        If ChannelParameters.GridFooterTextA = "True" Then
            frmRadioInfo.chkRadioInfo_2.Checked = False
        ElseIf ChannelParameters.GridFooterTextA = "False" Then
            frmRadioInfo.chkRadioInfo_2.Checked = True
        End If
        ' This method only ever hides chkRadioInfo_9. When EnableFooter is False, its visibility
        ' stays as earlier code, such as the chip test in ApplyLabelTexts, left it.
        If ChannelParameters.EnableFooter = True Then
            frmRadioInfo.chkRadioInfo_9.Visible = False
        End If

        '4环软件反量化
        If ChannelParameters.EnableCellClear = True Then
            ' EnableCellClear alone decides whether chkRadioInfo_3 is shown. ApplyLabelTexts
            ' checks that box for certain devices only while it is visible, so this setting also
            ' limits that automatic check.
            frmRadioInfo.chkRadioInfo_3.Visible = True
        Else
            frmRadioInfo.chkRadioInfo_3.Visible = False
        End If

        '显示开机图片名称
        If ChannelParameters.ChannelBackupPath = "BMP" Then
            ' "BMP" shows all four startup-picture controls, including chkRadioInfo_8. "JPG" shows
            ' the same set without chkRadioInfo_8, and any other ChannelBackupPath hides all four.
            ' ApplyLabelTexts builds the lblRadioInfo_19 caption only when that label is visible,
            ' so this choice also decides whether the caption is rebuilt on a later pass.
            frmRadioInfo.chkRadioInfo_7.Visible = True
            frmRadioInfo.btnRadioInfo_3.Visible = True
            frmRadioInfo.lblRadioInfo_19.Visible = True
            frmRadioInfo.chkRadioInfo_8.Visible = True

        ElseIf ChannelParameters.ChannelBackupPath = "JPG" Then
            frmRadioInfo.chkRadioInfo_7.Visible = True
            frmRadioInfo.btnRadioInfo_3.Visible = True
            frmRadioInfo.lblRadioInfo_19.Visible = True
            frmRadioInfo.chkRadioInfo_8.Visible = False
        Else
            frmRadioInfo.chkRadioInfo_7.Visible = False
            frmRadioInfo.btnRadioInfo_3.Visible = False
            frmRadioInfo.lblRadioInfo_19.Visible = False
            frmRadioInfo.chkRadioInfo_8.Visible = False
        End If

        ' Balances the IncrementOptMask at the top. The function has no error handler of its own
        ' and returns True whenever it gets this far.
        MultiMain.DecrementOptMask()
        Return True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean ApplyLabelTexts(Void)
    '    功能说明:　函数初始化页面信息
    '              ApplyLabelTexts=True, 执行成功, ApplyLabelTexts=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.08.22-一        星期一
    '=============================================================================================================
    Function ApplyLabelTexts() As Boolean

        '显示标题
        frmRadioInfo.Text = StringTable.Texts(980)
        ' Sets captions from StringTable and decides, per device and ChannelParameters flags,
        ' which controls are shown, how the startup and password fields are laid out, which ranges
        ' the frequency combos offer, and whether the second range is used. The single/dual range
        ' choice is written to MultiMain.IsFormReady, which LoadFrequencyRanges reads afterwards.
        ' Some steps below read visibility that RefreshRadioInfoPanel sets, so the results depend
        ' on call order. There is no error handler, and the function returns True when it
        ' finishes.
        frmRadioInfo.lblRadioInfo_0.Text = StringTable.Texts(981)
        frmRadioInfo.lblRadioInfo_1.Text = StringTable.Texts(982)
        frmRadioInfo.lblRadioInfo_2.Text = StringTable.Texts(983)
        frmRadioInfo.lblRadioInfo_3.Text = StringTable.Texts(984)
        frmRadioInfo.lblRadioInfo_4.Text = StringTable.Texts(985)
        frmRadioInfo.lblRadioInfo_5.Text = StringTable.Texts(986)

        ' listboxRadioInfo_1 is the message list filled by LoadMessageList. It is shown only when
        ' EnableCellCopy is set, the same flag that both LoadMessageList and WriteMessageList
        ' require before touching the message area.
        If ChannelParameters.EnableCellCopy = False Then
            frmRadioInfo.listboxRadioInfo_1.Visible = False
        Else
            frmRadioInfo.listboxRadioInfo_1.Visible = True
        End If

        '开机信息
        If ChannelParameters.ModelCode = "LYCG003" OrElse ChannelParameters.EnableStartupSound = True Then
            ' The startup-field captions switch to texts 1014 and 1812 for the LYCG003 model code
            ' or when EnableStartupSound is set. In that case lblRadioInfo_7 shows the same text
            ' as lblRadioInfo_17.
            frmRadioInfo.lblRadioInfo_6.Text = StringTable.Texts(1014)
            frmRadioInfo.lblRadioInfo_7.Text = StringTable.Texts(1812)
        Else
            frmRadioInfo.lblRadioInfo_6.Text = StringTable.Texts(989)
            frmRadioInfo.lblRadioInfo_7.Text = StringTable.Texts(990)
        End If

        frmRadioInfo.lblRadioInfo_8.Text = StringTable.Texts(991)

        '客户信息
        frmRadioInfo.lblRadioInfo_16.Text = StringTable.Texts(994)
        ' Captions for the primary fields read by LoadPrimaryFieldTexts. Labels 13, 14 and 15 sit
        ' beside text boxes 13, 14 and 15, while label 18 pairs with txtRadioInfo_16 and label 17
        ' with txtRadioInfo_17. The visibility rules below toggle them in exactly these pairs.
        frmRadioInfo.lblRadioInfo_13.Text = StringTable.Texts(1795)
        frmRadioInfo.lblRadioInfo_14.Text = StringTable.Texts(1796)
        frmRadioInfo.lblRadioInfo_15.Text = StringTable.Texts(1797)
        frmRadioInfo.lblRadioInfo_17.Text = StringTable.Texts(1812)
        frmRadioInfo.lblRadioInfo_18.Text = StringTable.Texts(1789)

        '工作频率单选框
        frmRadioInfo.chkRadioInfo_0.Text = StringTable.Texts(973)
        frmRadioInfo.chkRadioInfo_1.Text = StringTable.Texts(974)

        '强制对码
        frmRadioInfo.chkRadioInfo_2.Text = StringTable.Texts(975)

        '软件反量化
        frmRadioInfo.chkRadioInfo_3.Text = StringTable.Texts(958)

        '显示开机图片名称
        frmRadioInfo.chkRadioInfo_7.Text = StringTable.Texts(1500)
        frmRadioInfo.chkRadioInfo_8.Text = StringTable.Texts(1505)
        frmRadioInfo.chkRadioInfo_9.Text = StringTable.Texts(1506)

        '读写数据按钮
        frmRadioInfo.btnRadioInfo_1.Text = StringTable.Texts(959)

        '显示开机图片名称
        frmRadioInfo.btnRadioInfo_3.Text = StringTable.Texts(1501)

        '工作频率配置（单，双频段）
        If ChannelParameters.ChannelSpacing = 1 Then
            ' ChannelSpacing 1 hides both band checkboxes and 2 shows them. Any other value leaves
            ' their visibility unchanged.
            frmRadioInfo.chkRadioInfo_0.Visible = False
            frmRadioInfo.chkRadioInfo_1.Visible = False
        ElseIf ChannelParameters.ChannelSpacing = 2 Then
            frmRadioInfo.chkRadioInfo_0.Visible = True
            frmRadioInfo.chkRadioInfo_1.Visible = True
        End If

        '开机信息
        If ChannelParameters.ChannelOffsetLow >= &H8000 Then
            ' When ChannelOffsetLow has bit 15 set, bits 0 and 1 switch startup fields 1 and 2 on
            ' or off. For example, 0x8002 hides field 1 (label and txtRadioInfo_6) and shows field
            ' 2 (label and txtRadioInfo_7). Below 0x8000 the startup fields keep their visibility,
            ' and the model-specific branch below applies instead.
            If (ChannelParameters.ChannelOffsetLow >> 0 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_6.Visible = True
                frmRadioInfo.txtRadioInfo_6.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_6.Visible = False
                frmRadioInfo.txtRadioInfo_6.Visible = False
            End If
            If (ChannelParameters.ChannelOffsetLow >> 1 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_7.Visible = True
                frmRadioInfo.txtRadioInfo_7.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_7.Visible = False
                frmRadioInfo.txtRadioInfo_7.Visible = False
            End If
        Else
            ' The LYCG003 code with an empty ContactNameB gets a compact layout in place of the
            ' bit switches. The chip-dependent controls chkRadioInfo_9 and cboRadioInfo_8 are
            ' shown only when VoicePackTool.ChipModel equals the string returned by
            ' NativeCrypto.GetSecretString(442); otherwise they are hidden.
            If ChannelParameters.ModelCode = "LYCG003" AndAlso ChannelParameters.ContactNameB = "" Then
                If VoicePackTool.ChipModel = NativeCrypto.GetSecretString(442) Then
                    frmRadioInfo.chkRadioInfo_9.Visible = True
                    frmRadioInfo.cboRadioInfo_8.Visible = True
                Else
                    frmRadioInfo.chkRadioInfo_9.Visible = False
                    frmRadioInfo.cboRadioInfo_8.Visible = False
                End If

                ' btnRadioInfo_1 is hidden here unless EnableRowMove is set. The tool-panel block
                ' near the end of this method can hide it as well.
                If ChannelParameters.EnableRowMove = False Then
                    frmRadioInfo.btnRadioInfo_1.Visible = False
                End If
                ' Rows are stacked 35 pixels apart below lblRadioInfo_1. With lblRadioInfo_1.Top =
                ' 90, the rows land at 125, 160, 195, 230 and 265, and chkRadioInfo_2 lands at
                ' 300. Every later position in this block is derived from these two anchors, so
                ' moving lblRadioInfo_1 moves the whole compact layout.
                frmRadioInfo.lblRadioInfo_3.Top = frmRadioInfo.lblRadioInfo_1.Top + 35
                frmRadioInfo.txtRadioInfo_3.Top = frmRadioInfo.lblRadioInfo_1.Top + 35
                frmRadioInfo.lblRadioInfo_22.Top = frmRadioInfo.lblRadioInfo_1.Top + 35

                frmRadioInfo.lblRadioInfo_4.Top = frmRadioInfo.lblRadioInfo_1.Top + 70
                frmRadioInfo.txtRadioInfo_4.Top = frmRadioInfo.lblRadioInfo_1.Top + 70
                frmRadioInfo.lblRadioInfo_21.Top = frmRadioInfo.lblRadioInfo_1.Top + 70

                frmRadioInfo.lblRadioInfo_5.Top = frmRadioInfo.lblRadioInfo_1.Top + 105
                frmRadioInfo.txtRadioInfo_5.Top = frmRadioInfo.lblRadioInfo_1.Top + 105

                frmRadioInfo.lblRadioInfo_6.Top = frmRadioInfo.lblRadioInfo_1.Top + 140
                frmRadioInfo.txtRadioInfo_6.Top = frmRadioInfo.lblRadioInfo_1.Top + 140

                frmRadioInfo.lblRadioInfo_7.Top = frmRadioInfo.lblRadioInfo_1.Top + 175
                frmRadioInfo.txtRadioInfo_7.Top = frmRadioInfo.lblRadioInfo_1.Top + 175

                frmRadioInfo.chkRadioInfo_2.Top = frmRadioInfo.lblRadioInfo_1.Top + 210

                '合并工作频率
                frmRadioInfo.chkRadioInfo_0.Top = frmRadioInfo.lblRadioInfo_1.Top + 245
                frmRadioInfo.chkRadioInfo_1.Top = frmRadioInfo.lblRadioInfo_1.Top + 280

                ' These assignments replace the two just above and are the values that remain.
                ' They place the band checkboxes 40 and 70 pixels below chkRadioInfo_2: at 340 and
                ' 370 when chkRadioInfo_2 is at 300.
                frmRadioInfo.chkRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 100 - 60
                frmRadioInfo.chkRadioInfo_1.Top = frmRadioInfo.chkRadioInfo_2.Top + 130 - 60

                ' The tool panel uses the same anchor. With chkRadioInfo_2 at 300, the name box
                ' and the picture box sit at 400, the three buttons at 450, lblRadioInfo_23 at 490
                ' and tcRadioInfo_0 at 530.
                frmRadioInfo.txtRadioInfo_27.Top = frmRadioInfo.chkRadioInfo_2.Top + 160 - 60 - 0
                frmRadioInfo.pbRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 160 - 60 - 0
                frmRadioInfo.btnDownloadNewVer.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0
                frmRadioInfo.btnRadioInfo_4.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0
                frmRadioInfo.btnRadioInfo_5.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0

                frmRadioInfo.lblRadioInfo_23.Top = frmRadioInfo.chkRadioInfo_2.Top + 250 - 60 - 0
                frmRadioInfo.tcRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 290 - 60 - 0

                ' The offset works out as 610 - 65 - 15 = 530, so these three checkboxes land 530,
                ' 560 and 590 pixels below chkRadioInfo_2, that is at 830, 860 and 890 in the same
                ' example.
                frmRadioInfo.chkRadioInfo_10.Top = frmRadioInfo.chkRadioInfo_2.Top + 610 - 65 - 15 - 0
                frmRadioInfo.chkRadioInfo_11.Top = frmRadioInfo.chkRadioInfo_2.Top + 640 - 65 - 15 - 0
                frmRadioInfo.chkRadioInfo_12.Top = frmRadioInfo.chkRadioInfo_2.Top + 670 - 65 - 15 - 0

                '三个软件
                frmRadioInfo.txtRadioInfo_27.Left = frmRadioInfo.chkRadioInfo_2.Left
                ' pbRadioInfo_0 starts 30 pixels to the right of txtRadioInfo_27, so it shifts
                ' whenever that box's Width changes. The two buttons are offset 280 and 600 from
                ' the shared left edge taken from chkRadioInfo_2.
                frmRadioInfo.pbRadioInfo_0.Left = frmRadioInfo.chkRadioInfo_2.Left + frmRadioInfo.txtRadioInfo_27.Width + 30
                frmRadioInfo.tcRadioInfo_0.Left = frmRadioInfo.chkRadioInfo_2.Left
                frmRadioInfo.btnDownloadNewVer.Left = frmRadioInfo.chkRadioInfo_2.Left
                frmRadioInfo.lblRadioInfo_23.Left = frmRadioInfo.chkRadioInfo_2.Left
                frmRadioInfo.btnRadioInfo_4.Left = frmRadioInfo.chkRadioInfo_2.Left + 280
                frmRadioInfo.btnRadioInfo_5.Left = frmRadioInfo.chkRadioInfo_2.Left + 600

                frmRadioInfo.chkRadioInfo_10.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
                frmRadioInfo.chkRadioInfo_11.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
                frmRadioInfo.chkRadioInfo_12.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
            Else
                ' Outside the compact layout, EnableChannelGroupLock can only show btnRadioInfo_2
                ' and gbRadioInfo_0. When it is False, this method leaves their visibility
                ' untouched.
                If ChannelParameters.EnableChannelGroupLock = True Then
                    frmRadioInfo.btnRadioInfo_2.Visible = True
                    frmRadioInfo.gbRadioInfo_0.Visible = True
                End If
            End If
        End If

        '客户信息
        If ChannelParameters.ChannelOffsetHigh >= &H8000 Then
            ' Same switch scheme as ChannelOffsetLow: with bit 15 set, bits 0 to 3 toggle the four
            ' primary fields. For example, 0x8005 (bits 0 and 2) shows fields 13 and 15, and hides
            ' field 14 and the label 18 / txtRadioInfo_16 pair.
            If (ChannelParameters.ChannelOffsetHigh >> 0 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_13.Visible = True
                frmRadioInfo.txtRadioInfo_13.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_13.Visible = False
                frmRadioInfo.txtRadioInfo_13.Visible = False
            End If
            If (ChannelParameters.ChannelOffsetHigh >> 1 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_14.Visible = True
                frmRadioInfo.txtRadioInfo_14.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_14.Visible = False
                frmRadioInfo.txtRadioInfo_14.Visible = False
            End If
            If (ChannelParameters.ChannelOffsetHigh >> 2 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_15.Visible = True
                frmRadioInfo.txtRadioInfo_15.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_15.Visible = False
                frmRadioInfo.txtRadioInfo_15.Visible = False
            End If
            If (ChannelParameters.ChannelOffsetHigh >> 3 And &H1) <> 0 Then
                frmRadioInfo.lblRadioInfo_18.Visible = True
                frmRadioInfo.txtRadioInfo_16.Visible = True
            Else
                frmRadioInfo.lblRadioInfo_18.Visible = False
                frmRadioInfo.txtRadioInfo_16.Visible = False
            End If
        Else
            ' Without bit 15, the LYCG003 code and the listed 0xC8 and 0xC9 versions hide every
            ' primary field and the 0x320 info field. The mask &H3F And &HF0 reduces to 0x30, so
            ' only VersionByte bits 4 and 5 count. For example, 0x95 gives 0x10 and matches, while
            ' 0xA5 gives 0x20 and does not. VB's And binds tighter than Or, so each model test
            ' groups as written.
            If ChannelParameters.ModelCode = "LYCG003" Or DeviceId.ModelByte = &HC8 And (DeviceId.VersionByte And &H3F And &HF0) = &H10 Or DeviceId.ModelByte = &HC9 And (DeviceId.VersionByte And &H3F And &HF0) = &H10 Or DeviceId.ModelByte = &HC9 And (DeviceId.VersionByte And &H3F And &HF0) = &H30 Then
                frmRadioInfo.lblRadioInfo_13.Visible = False
                frmRadioInfo.lblRadioInfo_14.Visible = False
                frmRadioInfo.lblRadioInfo_15.Visible = False
                frmRadioInfo.lblRadioInfo_18.Visible = False
                frmRadioInfo.txtRadioInfo_13.Visible = False
                frmRadioInfo.txtRadioInfo_14.Visible = False
                frmRadioInfo.txtRadioInfo_15.Visible = False
                frmRadioInfo.txtRadioInfo_16.Visible = False
                frmRadioInfo.lblRadioInfo_17.Visible = False
                frmRadioInfo.txtRadioInfo_17.Visible = False
            End If
        End If
        ' This runs whatever the branch above decided and can hide the 0x320 info field for any
        ' device. And binds tighter than OrElse, so the 0xCC model test is a single operand.
        ' LoadPrimaryFieldTexts skips loading that field under the same EnableChannelBackup
        ' condition.
        If ChannelParameters.GridFooterTextB = "True" OrElse ChannelParameters.EnableChannelBackup = True OrElse DeviceId.ModelByte = &HCC And (DeviceId.VersionByte And &H3F And &HF0) = &H10 Then
            frmRadioInfo.lblRadioInfo_17.Visible = False
            frmRadioInfo.txtRadioInfo_17.Visible = False
        End If
        ' Model 0xC6 hides the fourth primary field pair even if a ChannelOffsetHigh bit showed it
        ' just above.
        If DeviceId.ModelByte = &HC6 And (DeviceId.VersionByte And &H3F And &HF0) = &H10 Then
            frmRadioInfo.lblRadioInfo_18.Visible = False
            frmRadioInfo.txtRadioInfo_16.Visible = False
        End If

        '工作频率
        frmRadioInfo.cboRadioInfo_0.Items.Clear()
        ' The main range list is cleared once above and then refilled from exactly one of three
        ' sources: a fixed three-range set for ChannelGroupTextB "RP103203303", the first
        ' ScanGroupIndex entries of FrequencyRangeTexts, or the built-in table. The second-range
        ' combo is cleared and refilled only in the last two cases.
        If ChannelParameters.ChannelGroupTextB = "RP103203303" Then
            frmRadioInfo.cboRadioInfo_0.Items.Add("446.00000 - 446.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 480.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Enabled = True

            ' cboRadioInfo_7 is shown but disabled, with three identical entries. Index 2 is
            ' selected, the same position as the third range added to cboRadioInfo_0 above.
            frmRadioInfo.cboRadioInfo_7.Enabled = False '不能操作
            frmRadioInfo.cboRadioInfo_7.Visible = True
            frmRadioInfo.cboRadioInfo_7.Items.Clear()

            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.SelectedIndex = 2
        ElseIf ChannelParameters.ScanGroupIndex > 0 Then
            Dim ii As Integer
            frmRadioInfo.cboRadioInfo_7.Visible = False
            frmRadioInfo.cboRadioInfo_0.Enabled = True
            frmRadioInfo.cboRadioInfo_2.Items.Clear()
            ' Entries 0 to ScanGroupIndex - 1 go to both combos in the same order. This requires
            ' that FrequencyRangeTexts holds at least ScanGroupIndex entries.
            For ii = 0 To ChannelParameters.ScanGroupIndex - 1
                frmRadioInfo.cboRadioInfo_0.Items.Add(ChannelParameters.FrequencyRangeTexts(ii))
                frmRadioInfo.cboRadioInfo_2.Items.Add(ChannelParameters.FrequencyRangeTexts(ii))
            Next
        Else
            frmRadioInfo.cboRadioInfo_7.Visible = False
            frmRadioInfo.cboRadioInfo_0.Enabled = True

            ' Built-in table of 26 ranges in the same "000.00000 - 000.00000 MHz" form that
            ' LoadFrequencyRanges produces. A decoded range of 134 to 174 MHz therefore produces
            ' exactly the text of the first entry.
            frmRadioInfo.cboRadioInfo_0.Items.Add("134.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 150.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("150.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("130.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("200.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 246.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 247.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 248.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 400.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 399.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("350.00000 - 399.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 470.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 480.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 440.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("440.00000 - 480.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("470.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 590.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("134.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("430.00000 - 439.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("120.00000 - 599.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("108.00000 - 135.95000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("330.00000 - 380.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("476.42500 - 477.41250 MHz") '0.11版

            '第二工作频率
            frmRadioInfo.cboRadioInfo_2.Items.Clear()
            ' The second-range table repeats the main table entry for entry. Keep the two lists in
            ' step when editing either one.
            frmRadioInfo.cboRadioInfo_2.Items.Add("134.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("136.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("136.00000 - 150.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("150.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("130.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("200.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 246.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 247.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 248.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 400.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 399.98750 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("350.00000 - 399.98750 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 470.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 480.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 440.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("440.00000 - 480.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("470.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 520.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 590.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("134.00000 - 260.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("430.00000 - 439.98750 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("120.00000 - 599.98750 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("108.00000 - 135.95000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("330.00000 - 380.00000 MHz")
            frmRadioInfo.cboRadioInfo_2.Items.Add("476.42500 - 477.41250 MHz") '0.11版
        End If

        '单一频率
        If ChannelParameters.EnableColumnSelect = True Then
            Dim iFre1 As Integer
            Dim iFre2 As Integer

            ' Only the first three characters are parsed, as whole MHz. "136.00000 - 174.00000
            ' MHz" gives 136. Val returns 0 for text that does not start with a number, and 0 then
            ' fails the 120 to 600 test below.
            iFre1 = CInt(Val(Mid(ChannelParameters.CachedRadioInfoFirst, 1, 3)))
            iFre2 = CInt(Val(Mid(ChannelParameters.CachedRadioInfoSecond, 1, 3)))

            ' The range combo and its label are hidden first. A cached text of at least nine
            ' characters whose leading MHz is between 120 and 600 brings the label back and shows
            ' the text in txtRadioInfo_18. "99.00000" is only eight characters long, so it stays
            ' hidden.
            frmRadioInfo.lblRadioInfo_1.Visible = False
            frmRadioInfo.cboRadioInfo_0.Visible = False
            If ChannelParameters.CachedRadioInfoFirst.Length < 9 Or iFre1 < 120 Or iFre1 > 600 Then
                frmRadioInfo.txtRadioInfo_18.Visible = False
            Else
                frmRadioInfo.lblRadioInfo_1.Visible = True
                frmRadioInfo.txtRadioInfo_18.Visible = True
                frmRadioInfo.txtRadioInfo_18.Text = ChannelParameters.CachedRadioInfoFirst
            End If

            frmRadioInfo.lblRadioInfo_16.Visible = False
            frmRadioInfo.cboRadioInfo_2.Visible = False
            ' IsFormReady is set True on this path whatever the cached texts hold. That makes
            ' LoadFrequencyRanges store its fixed placeholder for the second range.
            MultiMain.IsFormReady = True
            If ChannelParameters.CachedRadioInfoSecond.Length < 9 Or iFre2 < 120 Or iFre2 > 600 Then
                frmRadioInfo.txtRadioInfo_19.Visible = False
            Else
                frmRadioInfo.lblRadioInfo_16.Visible = True
                frmRadioInfo.txtRadioInfo_19.Visible = True
                frmRadioInfo.txtRadioInfo_19.Text = ChannelParameters.CachedRadioInfoSecond
            End If

            '单一频率处理
            If frmRadioInfo.txtRadioInfo_18.Visible = False Or frmRadioInfo.txtRadioInfo_19.Visible = False Then
                ' If either cached range was rejected, both labels take the single-frequency
                ' caption 1013.
                frmRadioInfo.lblRadioInfo_1.Text = StringTable.Texts(1013)
                frmRadioInfo.lblRadioInfo_16.Text = StringTable.Texts(1013)
            End If
        Else
            Dim iSingleFre As Integer

            If (DeviceId.ModelByte = &HB9 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HC2 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HC2 And (DeviceId.VersionByte And &HF0) = &H20) Or (DeviceId.ModelByte = &HC3 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HB3 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) _
                Or (DeviceId.ModelByte = &HC0 And DeviceId.VersionByte = &H12) Or (DeviceId.ModelByte = &HC1 And DeviceId.VersionByte = &H12) Or (DeviceId.ModelByte = &HB8 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HB2 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HB7 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD5 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD5 And (DeviceId.VersionByte And &H3F And &HF0) = &H20) _
                Or (DeviceId.ModelByte = &HC7 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HB5 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD1 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HCD And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HCA And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD3 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD4 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD4 And (DeviceId.VersionByte And &H3F And &HF0) = &H20) _
                Or (DeviceId.ModelByte = &HD7 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD8 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HD8 And (DeviceId.VersionByte And &H3F And &HF0) = &H20) Or (DeviceId.ModelByte = &HB6 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or (DeviceId.ModelByte = &HB1 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Then
                ' The listed model and VersionByte combinations are dual-range. The masks differ
                ' by entry: plain And &HF0 needs the whole upper nibble to be 1 (0x1A matches,
                ' 0x9A does not), while And &H3F And &HF0 ignores bits 6 and 7 (0x9A matches).
                ' Models 0xC0 and 0xC1 match only version 0x12.
                iSingleFre = 2 '双频

            Else
                iSingleFre = 1 '单频
            End If
            ' GridCellTextD "1" or "2" overrides the model table. Any other value, including an
            ' empty string, keeps the choice made from the device.
            If ChannelParameters.GridCellTextD = "1" Then
                iSingleFre = 1
            ElseIf ChannelParameters.GridCellTextD = "2" Then
                iSingleFre = 2
            End If
            ' A single range hides the second combo and sets IsFormReady True, so
            ' LoadFrequencyRanges writes the placeholder second range. A dual range clears the
            ' flag, and the stored second range is decoded and shown normally.
            If iSingleFre = 1 Then
                frmRadioInfo.lblRadioInfo_16.Visible = False
                frmRadioInfo.cboRadioInfo_2.Visible = False

                MultiMain.IsFormReady = True

                '单一频率处理
                frmRadioInfo.lblRadioInfo_1.Text = StringTable.Texts(1013)
            Else
                frmRadioInfo.lblRadioInfo_16.Visible = True
                frmRadioInfo.cboRadioInfo_2.Visible = True

                MultiMain.IsFormReady = False
            End If
        End If

        ' Model 0x28 with VersionByte upper nibble 1 shows txtRadioInfo_20 in place of the range
        ' combo and its label, then calls SoftAdjModule.BuildVersionInfo.
        If DeviceId.ModelByte = &H28 And (DeviceId.VersionByte And &HF0) = &H10 Then
            frmRadioInfo.lblRadioInfo_1.Visible = False
            frmRadioInfo.cboRadioInfo_0.Visible = False
            frmRadioInfo.txtRadioInfo_20.Visible = True

            SoftAdjModule.BuildVersionInfo()

        End If

        '显示开机图片名称
        If frmRadioInfo.lblRadioInfo_19.Visible = True Then
            ' This reads lblRadioInfo_19 visibility, which RefreshRadioInfoPanel sets. Within
            ' InitializeRadioInfo that method runs after this one, so the caption follows whatever
            ' visibility an earlier pass or the form left. The caption is the format-specific
            ' prefix followed by ChannelRestoreIndex, " * " and ChannelBackupCount; for example,
            ' index 1 and count 8 append "1 * 8".
            If ChannelParameters.ChannelBackupPath = "JPG" Then
                frmRadioInfo.lblRadioInfo_19.Text = StringTable.Texts(1503) & ChannelParameters.ChannelRestoreIndex & " * " & ChannelParameters.ChannelBackupCount
            ElseIf ChannelParameters.ChannelBackupPath = "BMP" Then
                frmRadioInfo.lblRadioInfo_19.Text = StringTable.Texts(1502) & ChannelParameters.ChannelRestoreIndex & " * " & ChannelParameters.ChannelBackupCount
            Else
                frmRadioInfo.lblRadioInfo_19.Text = ""
            End If
        End If

        '软件反量化
        If (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H14) Or (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = &H13) Or (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = &H15) Or (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = &H1A) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H21) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H22) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H12) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H1D) _
            Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H13) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H14) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H18) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H1A) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = &H1B) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F And &HF0) = &H30) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H17) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = &H18) Or (DeviceId.ModelByte = &HCE And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Or _
            (DeviceId.ModelByte = &HCF) Or (DeviceId.ModelByte = &HCB And (DeviceId.VersionByte And &H3F) = &H11) Then

            ' The listed devices check chkRadioInfo_3 only while it is visible; for an unlisted
            ' device its state is left as it is. Model 0xCF matches with any VersionByte, and 0xCB
            ' matches only when the low six bits are 0x11.
            If frmRadioInfo.chkRadioInfo_3.Visible = True Then
                frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        End If

        '显示操作说明
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' For the LYCG003 code, two text boxes receive fixed multi-line instructions. Each
            ' pair of vbCrLf leaves a blank line between items.
            Dim strInfo As String = ""

            strInfo = "  如果需要将参数设置为芯片烧写后的默认值, 请按如下操作: "
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "    1: 保存文件, 文件名的格式要求: 默认文件--厂家名--机型--4816或4818或4819--工作电压.la100"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "        示例: 默认文件--示例电子--XY1688--4829--8.4伏.la100"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "    2: 请加QQ: 100000000 , 将生产文件发给此QQ, 谢谢支持!"
            frmRadioInfo.txtRadioInfo_25.Text = strInfo

            strInfo = "在信道 1: 按侧键2开机: 进行通用和跳频及防破码的测频(默认使用这种方法)"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "在信道 1: 按PTT+侧键2开机: 进行特殊测频"
            strInfo &= vbCrLf & "          (测频机:1:红灯亮时先松开发射机PTT, 2:红灯灭时再次按下发射机PTT)"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "在信道 2: 按侧键2开机: 进入无线复制接收"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "在信道 2: 按PTT+侧键2开机: 进入无线复制发射"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "在信道14: 按PTT开机: 进入老化"
            strInfo &= vbCrLf
            strInfo &= vbCrLf & "在信道15: 按PTT+侧键2开机: 此时绿灯闪,在5秒内切到16信道,进入信道生成并进行无线复制发射."
            strInfo &= vbCrLf & "          1: 接收机提前进入无线复制接收"
            strInfo &= vbCrLf & "          2: 此功能可以不用写频就可以快速实现多台对讲机对讲"
            frmRadioInfo.txtRadioInfo_26.Text = strInfo

            ' The tool panel is shown only when both CalibrationFlag8 and EnableChannelLoad are
            ' True, and showing it also hides btnRadioInfo_1. Otherwise the panel controls keep
            ' their current visibility.
            If Adj4816FormText.CalibrationFlag8 AndAlso ChannelParameters.EnableChannelLoad Then
                frmRadioInfo.tcRadioInfo_0.Visible = True
                frmRadioInfo.txtRadioInfo_27.Visible = True
                frmRadioInfo.btnDownloadNewVer.Visible = True
                frmRadioInfo.btnRadioInfo_4.Visible = True
                frmRadioInfo.btnRadioInfo_5.Visible = True
                frmRadioInfo.lblRadioInfo_23.Visible = True
                frmRadioInfo.pbRadioInfo_0.Visible = True
                frmRadioInfo.btnRadioInfo_1.Visible = False
            End If
        End If

        '工作频率是否可以更改
        If ChannelParameters.EnableRowSelect = True Then
            ' EnableRowSelect disables the range combos, but only those currently visible; a
            ' hidden combo keeps its Enabled state.
            If frmRadioInfo.cboRadioInfo_0.Visible = True Then
                frmRadioInfo.cboRadioInfo_0.Enabled = False
            End If
            If frmRadioInfo.cboRadioInfo_2.Visible = True Then
                frmRadioInfo.cboRadioInfo_2.Enabled = False
            End If
        End If

        ApplyLabelTexts = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean LoadFrequencyRanges(Void)
    '    功能说明:　函数设置工作频率信息
    '              LoadFrequencyRanges=True, 执行成功, LoadFrequencyRanges=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.06.29-日        星期日
    '=============================================================================================================
    Function LoadFrequencyRanges() As Boolean
        ' Decodes the two stored frequency ranges at ConfigFieldN + 0x70 and ConfigFieldN + 0x78.
        ' Each is eight bytes of little-endian packed BCD: the lower bound in bytes 0 to 3 and the
        ' upper bound in bytes 4 to 7. The values are in units where 100000 equals 1 MHz on
        ' screen. Out-of-range values are repaired in the image, the results are copied into the
        ' range tables at indexes 0 and 2, and both combos show them.
        MultiMain.IncrementOptMask()

        Dim n_Low As Long, n_Up As Long
        Dim n_Addr As Integer

        '初始化工作频率
        n_Addr = ChannelParameters.ConfigFieldN + &H70

        ' Each byte holds two decimal digits, high nibble first, and byte 3 is the most
        ' significant. Bytes 00 00 40 13 give (1*1000 + 3*100 + 4*10 + 0) * 10000 + 0 =
        ' 13,400,000, shown as 134.00000 MHz.
        n_Low = CLng(((SoftAdjModule.FlashImage(n_Addr + 3) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 3) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 2) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 2) And &HF) * 1) * 10000
        n_Low += CLng(((SoftAdjModule.FlashImage(n_Addr + 1) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 1) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 0) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 0) And &HF) * 1)

        n_Up = CLng(((SoftAdjModule.FlashImage(n_Addr + 7) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 7) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 6) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 6) And &HF) * 1) * 10000
        n_Up += CLng(((SoftAdjModule.FlashImage(n_Addr + 5) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 5) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 4) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 4) And &HF) * 1)

        ' Valid bounds run from 1.8 million to 66 million units (18 to 660 MHz), and the upper
        ' bound must not be below the lower. Otherwise both the variables and the image bytes are
        ' reset to 134 to 174 MHz, so FlashImage also ends up holding the default.
        If n_Low < 1.8 * 1000 * 1000 Or n_Low > 66 * 1000 * 1000 Or n_Up < 1.8 * 1000 * 1000 Or n_Up > 66 * 1000 * 1000 Or n_Up < n_Low Then
            n_Low = 134 * 100000
            n_Up = 174 * 100000

            ' Byte 3 = 0x13 and byte 2 = 0x40 encode 134 MHz. Bytes 4 to 7 encode 174 MHz the same
            ' way, with 0x17 in the top byte.
            SoftAdjModule.FlashImage(n_Addr + 0) = &H0
            SoftAdjModule.FlashImage(n_Addr + 1) = &H0
            SoftAdjModule.FlashImage(n_Addr + 2) = &H40
            SoftAdjModule.FlashImage(n_Addr + 3) = &H13

            SoftAdjModule.FlashImage(n_Addr + 4) = &H0
            SoftAdjModule.FlashImage(n_Addr + 5) = &H0
            SoftAdjModule.FlashImage(n_Addr + 6) = &H40
            SoftAdjModule.FlashImage(n_Addr + 7) = &H17
        End If

        ' Index 0 holds the first range, and the same values go to both the working tables and the
        ' backup tables.
        ChannelParameters.FrequencyTable(0) = n_Low
        ChannelParameters.RangeUpperBounds(0) = n_Up
        ChannelParameters.LowerBoundsBackup(0) = n_Low
        ChannelParameters.UpperBoundsBackup(0) = n_Up

        ' Dividing by 100000 gives MHz for display: 13,400,000 becomes "134.00000", and the upper
        ' bound is formatted the same way after " - ".
        frmRadioInfo.cboRadioInfo_0.Text = Format((n_Low / 100000), "000.00000") & " - " & Format((n_Up / 100000), "000.00000") & " MHz"

        n_Addr = ChannelParameters.ConfigFieldN + &H78

        n_Low = CLng(((SoftAdjModule.FlashImage(n_Addr + 3) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 3) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 2) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 2) And &HF) * 1) * 10000
        n_Low += CLng(((SoftAdjModule.FlashImage(n_Addr + 1) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 1) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 0) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 0) And &HF) * 1)

        n_Up = CLng(((SoftAdjModule.FlashImage(n_Addr + 7) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 7) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 6) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 6) And &HF) * 1) * 10000
        n_Up += CLng(((SoftAdjModule.FlashImage(n_Addr + 5) And &HF0) \ &H10) * 1000 + (SoftAdjModule.FlashImage(n_Addr + 5) And &HF) * 100 + ((SoftAdjModule.FlashImage(n_Addr + 4) And &HF0) \ &H10) * 10 + (SoftAdjModule.FlashImage(n_Addr + 4) And &HF) * 1)

        ' Same validation for the second range, with a 400 to 520 MHz default. Bytes 00 00 00 40
        ' decode to 4000 * 10000 = 40,000,000 units, and 00 00 00 52 decode to 52,000,000.
        If n_Low < 1.8 * 1000 * 1000 Or n_Low > 66 * 1000 * 1000 Or n_Up < 1.8 * 1000 * 1000 Or n_Up > 66 * 1000 * 1000 Or n_Up < n_Low Then
            n_Low = 400 * 100000
            n_Up = 520 * 100000

            SoftAdjModule.FlashImage(n_Addr + 0) = &H0
            SoftAdjModule.FlashImage(n_Addr + 1) = &H0
            SoftAdjModule.FlashImage(n_Addr + 2) = &H0
            SoftAdjModule.FlashImage(n_Addr + 3) = &H40

            SoftAdjModule.FlashImage(n_Addr + 4) = &H0
            SoftAdjModule.FlashImage(n_Addr + 5) = &H0
            SoftAdjModule.FlashImage(n_Addr + 6) = &H0
            SoftAdjModule.FlashImage(n_Addr + 7) = &H52
        End If

        '取消高低自动处理
        If MultiMain.IsFormReady = True Then
            ' When ApplyLabelTexts marked the device single-range, the second range is forced to
            ' 663 to 665 units. These are stored as the little-endian binary words 0x0297 and
            ' 0x0299, not as BCD. Read back through the BCD decode, those bytes give 297 and 299,
            ' which are below the 1.8 million floor. The next load therefore resets them to the
            ' 400 to 520 default before this block overrides them again. The combo then shows
            ' "000.00663 - 000.00665 MHz".
            n_Low = 663
            n_Up = 665

            SoftAdjModule.FlashImage(n_Addr + 0) = &H97
            SoftAdjModule.FlashImage(n_Addr + 1) = &H2
            SoftAdjModule.FlashImage(n_Addr + 2) = &H0
            SoftAdjModule.FlashImage(n_Addr + 3) = &H0

            SoftAdjModule.FlashImage(n_Addr + 4) = &H99
            SoftAdjModule.FlashImage(n_Addr + 5) = &H2
            SoftAdjModule.FlashImage(n_Addr + 6) = &H0
            SoftAdjModule.FlashImage(n_Addr + 7) = &H0
        End If

        ' Index 2, not 1, holds the second range in all four tables.
        ChannelParameters.FrequencyTable(2) = n_Low
        ChannelParameters.RangeUpperBounds(2) = n_Up
        ChannelParameters.LowerBoundsBackup(2) = n_Low
        ChannelParameters.UpperBoundsBackup(2) = n_Up

        '改变第二工作频率默认值
        frmRadioInfo.cboRadioInfo_2.Text = Format((n_Low / 100000), "000.00000") & " - " & Format((n_Up / 100000), "000.00000") & " MHz"

        MultiMain.DecrementOptMask()
        LoadFrequencyRanges = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean LoadIdentityText(Void)
    '    功能说明:　函数设置客户信息
    '              LoadIdentityText=True, 执行成功, LoadIdentityText=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.05.14-六        星期六
    '=============================================================================================================
    Function LoadIdentityText() As Boolean
        ' Shows the 16-byte text at ConfigFieldN + 0x310 in txtRadioInfo_5. WriteClockStamp writes
        ' its timestamp into this same area and then calls this method to refresh the box.
        MultiMain.IncrementOptMask()

        frmRadioInfo.txtRadioInfo_5.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H310, 16)

        MultiMain.DecrementOptMask()
        LoadIdentityText = True
    End Function

    '=============================================================================================================
    '    函数名称: String ReadBufferString(ByVal iAddr As Integer, iMaxCnt As Integer)
    '    功能说明:　函数返回字级别起始地址开始的有效内容
    '              ReadBufferString="", 读取信息时出现异常
    '    参数说明: [In]iAddr 起始地址
    '              [In]iMaxCnt 最大字节长度
    '    调用函数:
    '    日期说明: 2011.05.14-四        星期四
    '=============================================================================================================
    Function ReadBufferString(ByVal iAddr As Integer, ByVal iMaxCnt As Integer) As String

        ' Decodes the module's text encoding from FlashImage starting at iAddr. Bytes 0x20 to 0x7E
        ' are single ASCII characters. A lead byte from 0x9E to 0xEF starts a two-byte character
        ' whose UTF-16 code is (lead - 80) * 256 + next byte. Any other byte, such as the 0xFF
        ' fill, ends the text, and reading also stops once iMaxCnt bytes have been consumed.
        Dim b_Ctr As Boolean
        Dim str As String
        Dim byt(1) As Byte
        Dim i_Ctr As Integer

        b_Ctr = True
        str = ""
        i_Ctr = 0
        While b_Ctr = True
            ' Printable ASCII becomes a UTF-16 unit with a zero high byte, so 0x41 decodes to "A"
            ' and counts one byte toward iMaxCnt.
            If (32 <= SoftAdjModule.FlashImage(iAddr) And SoftAdjModule.FlashImage(iAddr) <= &H7E) Then
                byt(0) = SoftAdjModule.FlashImage(iAddr)
                byt(1) = 0
                str &= System.Text.Encoding.Unicode.GetString(byt, 0, 2)

                iAddr += 1
                i_Ctr += 1
                If i_Ctr >= iMaxCnt Then
                    b_Ctr = False
                End If
            ElseIf (&H9E <= SoftAdjModule.FlashImage(iAddr) And SoftAdjModule.FlashImage(iAddr) <= &HEF) Then
                ' The limit 40869 is 0x9FA5, the top of the basic CJK Unified Ideographs block.
                ' Lead byte 0x9E gives 0x9E - 0x50 = 0x4E, the bottom of that block. For example,
                ' bytes 0x9E 0x2D decode to U+4E2D and count two bytes. A code above the limit
                ' ends the text at that point.
                If SoftAdjModule.FlashImage(iAddr + 1) + ((SoftAdjModule.FlashImage(iAddr) - 80) << 8) <= 40869 Then
                    byt(0) = SoftAdjModule.FlashImage(iAddr + 1)
                    byt(1) = SoftAdjModule.FlashImage(iAddr) - 80
                    str &= System.Text.Encoding.Unicode.GetString(byt, 0, 2)

                    iAddr += 2
                    i_Ctr += 2
                    If i_Ctr >= iMaxCnt Then
                        b_Ctr = False
                    End If
                Else
                    b_Ctr = False
                End If
            Else
                b_Ctr = False
            End If
        End While

        '转换为繁体中文
        If StringTable.LanguageId = 2 Then
            ' For LanguageId 2 the decoded text is converted to Traditional Chinese.
            ' WriteEncodedString converts to Simplified before storing, so the image holds the
            ' simplified form of anything entered in that language.
            str = StrConv(str, VbStrConv.TraditionalChinese, 1033)
        End If

        ReadBufferString = str
    End Function

    Function ReadEncodedString(ByVal arrbytBuf As Byte(), ByVal iAddr As Integer, ByVal iMaxCnt As Integer) As String

        ' Same decoding, stop rules and Traditional Chinese conversion as ReadBufferString, but it
        ' reads from the caller's arrbytBuf instead of FlashImage, so it works on any byte array.
        Dim b_Ctr As Boolean
        Dim str As String
        Dim byt(1) As Byte
        Dim i_Ctr As Integer

        b_Ctr = True
        str = ""
        i_Ctr = 0
        While b_Ctr = True
            If (32 <= arrbytBuf(iAddr) And arrbytBuf(iAddr) <= &H7E) Then
                byt(0) = arrbytBuf(iAddr)
                byt(1) = 0
                str &= System.Text.Encoding.Unicode.GetString(byt, 0, 2)

                iAddr += 1
                i_Ctr += 1
                If i_Ctr >= iMaxCnt Then
                    b_Ctr = False
                End If
            ElseIf (&H9E <= arrbytBuf(iAddr) And arrbytBuf(iAddr) <= &HEF) Then
                If arrbytBuf(iAddr + 1) + ((arrbytBuf(iAddr) - 80) << 8) <= 40869 Then
                    byt(0) = arrbytBuf(iAddr + 1)
                    byt(1) = arrbytBuf(iAddr) - 80
                    str &= System.Text.Encoding.Unicode.GetString(byt, 0, 2)

                    iAddr += 2
                    i_Ctr += 2
                    If i_Ctr >= iMaxCnt Then
                        b_Ctr = False
                    End If
                Else
                    b_Ctr = False
                End If
            Else
                b_Ctr = False
            End If
        End While

        '转换为繁体中文
        If StringTable.LanguageId = 2 Then
            str = StrConv(str, VbStrConv.TraditionalChinese, 1033)
        End If

        ReadEncodedString = str
    End Function

    '=============================================================================================================
    '    函数名称: Boolean WriteEncodedString(ByVal strInfo As String, ByVal iAddr As Integer, iBufCnt As Integer, ByVal iMaxColCnt As Integer)
    '    功能说明: 将字符串转换成存储的编码，保存到指定内存，最大长度由传递的参数决定
    '              WriteEncodedString=True, 执行成功, WriteEncodedString=False, 执行时出现异常
    '    参数说明: [In]strInfo 字符串
    '              [In]iAddr 起始内存
    '              [In]iBufCnt 可保存到的字节数
    '              [In]iMaxColCnt 总的字节数
    '    调用函数:
    '    日期说明: 2011.05.14-六        星期六
    '=============================================================================================================
    Function WriteEncodedString(ByVal strInfo As String, ByVal iAddr As Integer, ByVal iBufCnt As Integer, ByVal iMaxColCnt As Integer) As Boolean
        ' Inverse of ReadBufferString. It fills iBufCnt bytes at iAddr with 0xFF, then writes
        ' characters until the next one would push iUsedColCnt past iMaxColCnt. The budget is
        ' counted in bits: 8 per single-byte character and 16 per two-byte character.
        ' WriteInfoText's budget of 128 therefore allows 16 ASCII or 8 CJK characters. The
        ' untouched 0xFF fill after the text is what stops the reader.
        Dim i As Integer
        Dim strText As String
        Dim sTmp As String
        Dim bytTmp(1) As Byte
        Dim iUsedColCnt As Integer

        '信息存储时统一进行转换
        If StringTable.LanguageId = 2 Then
            ' Text is converted to Simplified Chinese for LanguageId 2, the reverse of the
            ' Traditional conversion applied on read.
            strInfo = StrConv(strInfo, VbStrConv.SimplifiedChinese, &H804)
        End If

        '清空缓存
        For i = 0 To iBufCnt - 1
            SoftAdjModule.FlashImage(iAddr + i) = &HFF
        Next

        If Len(strInfo) >= 1 Then
            strText = strInfo
            iUsedColCnt = 0
            For i = 0 To Len(strInfo) - 1
                sTmp = Mid(strText, i + 1, 1)
                bytTmp = System.Text.Encoding.Unicode.GetBytes(sTmp)

                ' A character whose UTF-16 high byte is 0 is stored as a single byte; "A" becomes
                ' 0x41.
                If bytTmp(1) = 0 Then
                    If iUsedColCnt + 8 > iMaxColCnt Then
                        Exit For
                    End If
                    SoftAdjModule.FlashImage(iAddr) = bytTmp(0)
                    iAddr += 1
                    iUsedColCnt += 8
                Else
                    If iUsedColCnt + 16 > iMaxColCnt Then
                        Exit For
                    End If
                    ' A high byte above 175 (0xAF) cannot take the +80 offset inside one byte.
                    ' Writing stops at the first such character, and everything written before it
                    ' is kept.
                    If bytTmp(1) + 80 > &HFF Then
                        Exit For
                    End If
                    ' The lead byte is written first, then the low byte. U+4E2D is stored as 0x9E
                    ' 0x2D, which ReadBufferString turns back into U+4E2D.
                    SoftAdjModule.FlashImage(iAddr) = bytTmp(1) + 80
                    SoftAdjModule.FlashImage(iAddr + 1) = bytTmp(0)
                    iAddr += 2
                    iUsedColCnt += 16
                End If
            Next
        End If

        ' Returns True even when characters were dropped because of the budget or an unencodable
        ' character.
        WriteEncodedString = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean LoadExtraFieldTexts(ByVal iArr As Integer)
    '    功能说明:　函数显示开机信息
    '              LoadExtraFieldTexts=True, 执行成功, LoadExtraFieldTexts=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.08.22-一        星期一
    '=============================================================================================================
    Function LoadExtraFieldTexts(ByVal iArr As Integer) As Boolean

        ' iArr 1 loads the startup text at ConfigFieldN + 0x160 and iArr 2 the one at ConfigFieldN
        ' + 0x170, 16 bytes each; other values load neither. For the LYCG003 code with
        ' CalibrationFlag8 set, every call also refreshes txtRadioInfo_27 from ReadModelNameText,
        ' so RefreshRadioInfoPanel's two calls read it twice.
        MultiMain.IncrementOptMask()

        If iArr = 1 Then
            frmRadioInfo.txtRadioInfo_6.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H160, 16)
        End If

        If iArr = 2 Then
            frmRadioInfo.txtRadioInfo_7.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H170, 16)
        End If

        '显示机型
        If ChannelParameters.ModelCode = "LYCG003" Then
            If Adj4816FormText.CalibrationFlag8 = True Then
                frmRadioInfo.txtRadioInfo_27.Text = ReadModelNameText()
            End If
        End If

        MultiMain.DecrementOptMask()
        LoadExtraFieldTexts = True
    End Function

    '=============================================================================================================
    '    函数名称: String ReadModelNameText(VoId)
    '    功能说明:　函数获取机型字符串信息
    '              ReadModelNameText="" 表示操作失败, ReadModelNameText<>"" 表示获取的机型名称
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.09.22-四        星期四
    '=============================================================================================================
    Function ReadModelNameText() As String

        ' Reads up to 128 bytes of text at address 64512 (0xFC00), and only for the LYCG003 code;
        ' other codes get an empty string. Text longer than 10 characters has up to ten trailing
        ' "-" characters removed.
        Dim strModelInfo As String
        Dim i As Integer

        strModelInfo = ""

        If ChannelParameters.ModelCode = "LYCG003" Then
            strModelInfo = ReadBufferString(64512, 128)
            ' The length test happens once. Trimming then continues while the last character is
            ' "-", stopping after the tenth removal. For example, "ABCDEFGHIJK---" becomes
            ' "ABCDEFGHIJK", and a name ending in twelve dashes keeps two of them.
            If Len(strModelInfo) > 10 Then
                i = 0
                Do
                    If Mid(strModelInfo, Len(strModelInfo), 1) = "-" Then
                        strModelInfo = Mid(strModelInfo, 1, Len(strModelInfo) - 1)
                        i += 1
                        If i > 9 Then
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            End If
        End If

        ReadModelNameText = strModelInfo
    End Function

    '=============================================================================================================
    '    函数名称: String ReadAlternateModelName(VoId)
    '    功能说明:　函数获取机型字符串信息
    '              ReadAlternateModelName="" 表示操作失败, ReadAlternateModelName<>"" 表示获取的机型名称
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.09.25-日        星期日
    '=============================================================================================================
    Function ReadAlternateModelName() As String

        Dim strModelInfo As String
        Dim i As Integer

        strModelInfo = ""
        ' Looks 0x27F bytes below DealerCodeAddress for the marker bytes 0x5A 0x6B. Only if both
        ' are present does it decode up to 128 bytes of text right after them; otherwise it
        ' returns an empty string.
        i = ChannelParameters.DealerCodeAddress - &H27F

        If (SoftAdjModule.FlashImage(i + 0) = &H5A AndAlso SoftAdjModule.FlashImage(i + 1) = &H6B) Then
            strModelInfo = ReadBufferString(i + 2, 128)
        End If

        ReadAlternateModelName = strModelInfo
    End Function

    '=============================================================================================================
    '    函数名称: Boolean ShowModelNameLabel(Void)
    '    功能说明: 显示机型信息, ShowModelNameLabel=True执行完毕, ShowModelNameLabel=False 继续执行
    '    参数说明:
    '    调用函数:
    '    日期说明: 2012.01.28-六        星期六
    '=============================================================================================================
    Function ShowModelNameLabel() As Boolean

        ' Unless IniFile.ReadIniValue gives "True" for Soft_Cfg / ForbidShowModelName (compared
        ' case-insensitively), each call increments _modelNameShowCount. The first three calls
        ' return False. From the fourth on, the call shows lblRadioInfo_26 with the model name and
        ' returns True. With the setting on, it returns True at once without counting or showing
        ' anything.
        If IniFile.ReadIniValue("Soft_Cfg", "ForbidShowModelName") <> "True" Then
            _modelNameShowCount += 1

            If _modelNameShowCount < 4 Then
                Return False
            End If

            frmRadioInfo.lblRadioInfo_26.Visible = True

            ' The LYCG003 code reads the name from the fixed 0xFC00 area; other codes read it from
            ' the marker-prefixed area below DealerCodeAddress.
            If ChannelParameters.ModelCode = "LYCG003" Then
                frmRadioInfo.lblRadioInfo_26.Text = ReadModelNameText()
            Else
                frmRadioInfo.lblRadioInfo_26.Text = ReadAlternateModelName()
            End If
        End If

        ShowModelNameLabel = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean LoadPrimaryFieldTexts(ByVal iArr As Integer)
    '    功能说明:　显示用户密码
    '              LoadPrimaryFieldTexts=True, 执行成功, LoadPrimaryFieldTexts=False, 执行时出现异常
    '    参数说明: [In]iArr 1, 2, 3, 4
    '    调用函数:
    '    日期说明: 2011.08.22-一        星期一
    '=============================================================================================================
    Function LoadPrimaryFieldTexts(ByVal iArr As Integer) As Boolean

        ' iArr 1 to 4 load the 16-byte fields at ConfigFieldN + 0x120, 0x130, 0x140 and 0x150 into
        ' text boxes 13 to 16 respectively; any other value loads nothing.
        MultiMain.IncrementOptMask()

        If iArr = 1 Then
            frmRadioInfo.txtRadioInfo_13.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H120, 16)
        End If
        If iArr = 2 Then
            frmRadioInfo.txtRadioInfo_14.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H130, 16)
        End If
        If iArr = 3 Then
            frmRadioInfo.txtRadioInfo_15.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H140, 16)
        End If
        If iArr = 4 Then
            frmRadioInfo.txtRadioInfo_16.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H150, 16)
        End If

        '信息提示
        If iArr = 4 Then
            ' The 32-byte info text at ConfigFieldN + 0x320 is loaded together with field 4, and
            ' only while EnableChannelBackup is False. ApplyLabelTexts hides that box under the
            ' same flag.
            If ChannelParameters.EnableChannelBackup = False Then
                frmRadioInfo.txtRadioInfo_17.Text = ReadBufferString(ChannelParameters.ConfigFieldN + &H320, 32)
            End If
        End If

        MultiMain.DecrementOptMask()

        LoadPrimaryFieldTexts = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean WriteInfoText(ByVal strInfo As String, ByVal iAddr As Integer)
    '    功能说明:　将字符串编码后保存到指定内存
    '              WriteInfoText=True, 执行成功, WriteInfoText=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.06.04-六        星期六
    '=============================================================================================================
    Function WriteInfoText(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean

        ' Stores strInfo in a 16-byte slot with a 128-bit budget: up to 16 ASCII or 8 CJK
        ' characters. This matches the 16-byte reads done by the Load methods. The encoder's
        ' result is not checked.
        WriteEncodedString(strInfo, iAddr, 16, 128)

        WriteInfoText = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean WriteInfoTextAlt(ByVal strInfo As String, ByVal iAddr As Integer)
    '    功能说明:　将字符串编码后保存到指定内存
    '              WriteInfoTextAlt=True, 执行成功, WriteInfoTextAlt=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.06.04-六        星期六
    '=============================================================================================================
    Function WriteInfoTextAlt(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean
        ' Same slot size and budget as WriteInfoText.
        WriteEncodedString(strInfo, iAddr, 16, 128)

        WriteInfoTextAlt = True
    End Function

    '=============================================================================================================
    '    函数名称: Boolean SetScanFrequency(ByVal strScrFre As String, ByVal iChArr As Integer)
    '    功能说明:　保存扫描频率
    '              SetScanFrequency=True, 执行成功, SetScanFrequency=False, 执行时出现异常
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function SetScanFrequency(ByVal strScrFre As String, ByVal iChArr As Integer) As Boolean
        ' Stores a scan frequency little-endian in bytes 1 and 2 of the 16-byte signal record at
        ' SignalBaseOffset + iChArr * 16, after scaling it by 258111 / 25000. Text that is empty,
        ' not numeric, or outside 360 to 3600 stores 0xFF 0xFF, which GetScanFrequency reads back
        ' as an empty string. Returns True in both cases, and False only after a run-time error.
        On Error GoTo SetScanFrequency_Error

        Dim b_OptOk As Boolean
        Dim n_Tmp As Integer, n_Addr As Integer

        b_OptOk = False
        n_Addr = ChannelParameters.SignalBaseOffset + iChArr * 16

        If strScrFre <> "" Then
            If IsNumeric(strScrFre) = True Then
                n_Tmp = strScrFre
                '保证数据在有效范围内
                If 360 <= n_Tmp And n_Tmp <= 3600 Then
                    b_OptOk = True
                End If
            End If
        End If

        If b_OptOk = True Then
            ' The product is a Double and is rounded when assigned to the Integer. For example,
            ' 2700 * 258111 / 25000 = 27875.99, stored as 27876 = 0x6CE4: byte 1 gets 0xE4 and
            ' byte 2 gets 0x6C. The largest accepted input, 3600, gives 37168, which still fits in
            ' two bytes.
            n_Tmp = n_Tmp * 258111 / 25000
            SoftAdjModule.FlashImage(n_Addr + 1) = n_Tmp Mod 256
            SoftAdjModule.FlashImage(n_Addr + 2) = n_Tmp \ 256
        Else
            SoftAdjModule.FlashImage(n_Addr + 1) = &HFF
            SoftAdjModule.FlashImage(n_Addr + 2) = &HFF
        End If

        SetScanFrequency = True
        Exit Function

SetScanFrequency_Error:
        SetScanFrequency = False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean SetScanGroup(ByVal strScrGrp As String, ByVal iChArr As Integer)
    '    功能说明:　保存扫描组
    '              SetScanGroup=True, 执行成功, SetScanGroup=False, 执行时出现异常
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function SetScanGroup(ByVal strScrGrp As String, ByVal iChArr As Integer) As Boolean
        ' Maps the labels "1-2700" to "7-3300" onto codes 0 to 6. Any other text, including
        ' "8-3400" and an empty string, maps to 7. The code is then written into bits 0 to 2 of
        ' byte 0x0F of the channel row at BaseOffset + iChArr * RowStride.
        On Error GoTo SetScanGroup_Error

        Dim iItmAddr As Integer
        Dim iTmp As Integer

        '取亚音
        If strScrGrp = "1-2700" Then
            iTmp = 0
        ElseIf strScrGrp = "2-2800" Then
            iTmp = 1
        ElseIf strScrGrp = "3-2900" Then
            iTmp = 2
        ElseIf strScrGrp = "4-3000" Then
            iTmp = 3
        ElseIf strScrGrp = "5-3100" Then
            iTmp = 4
        ElseIf strScrGrp = "6-3200" Then
            iTmp = 5
        ElseIf strScrGrp = "7-3300" Then
            iTmp = 6
        Else
            iTmp = 7
        End If

        '保存信道标志
        iItmAddr = ChannelParameters.BaseOffset + iChArr * ChannelParameters.RowStride + &HF
        ' Masking with 0xF8 keeps bits 3 to 7, including the CTDCS degree in bits 3 and 4, before
        ' the new code is ORed in. For example, byte 0x1D with code 2 becomes 0x18 Or 2 = 0x1A.
        SoftAdjModule.FlashImage(iItmAddr) = SoftAdjModule.FlashImage(iItmAddr) And &HF8
        SoftAdjModule.FlashImage(iItmAddr) = SoftAdjModule.FlashImage(iItmAddr) Or iTmp
        SetScanGroup = True

        Exit Function

SetScanGroup_Error:
        SetScanGroup = False
    End Function

    '=============================================================================================================
    '    函数名称: String GetScanFrequency(ByVal iChArr As Integer)
    '    功能说明:　处理过程正确时返回频率字符串, 出错时返回""
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function GetScanFrequency(ByVal iChArr As Integer) As String
        On Error GoTo GetScanFrequency_Error

        Dim strFre As String
        Dim n_Tmp As Long
        Dim iItmAddr As Integer

        strFre = ""

        ' Reverses SetScanFrequency on the same two record bytes. Only 0xFF in both bytes means no
        ' frequency; if either byte differs, the value is decoded.
        iItmAddr = ChannelParameters.SignalBaseOffset + iChArr * 16
        If SoftAdjModule.FlashImage(iItmAddr + 1) <> &HFF Or SoftAdjModule.FlashImage(iItmAddr + 2) <> &HFF Then
            n_Tmp = CLng(SoftAdjModule.FlashImage(iItmAddr + 2)) * &H100 + CLng(SoftAdjModule.FlashImage(iItmAddr + 1))
            ' Scaled by ten to gain one extra digit, and computed in Long because 65535 * 250000
            ' exceeds the Integer range. From 27876: 27876 * 250000 \ 258111 = 27000. The last
            ' digit is 0, so there is no rounding up, and \ 10 gives 2700, the value originally
            ' entered.
            n_Tmp = n_Tmp * 10 * 25000 \ 258111
            ' Adding 5 when the tenths digit is 5 or more rounds the final \ 10 up, so 27006
            ' becomes 2701.
            If n_Tmp Mod 10 >= 5 Then
                n_Tmp = n_Tmp + 5
            End If
            n_Tmp = n_Tmp \ 10

            ' A decoded value outside 360 to 3600 is shown as 3400 instead of being rejected.
            If n_Tmp < 360 Or n_Tmp > 3600 Then
                n_Tmp = 3400
            End If

            strFre = n_Tmp
        End If

        Return strFre

GetScanFrequency_Error:
        Return ""
    End Function

    '=============================================================================================================
    '    函数名称: String GetScanGroup(ByVal iChArr As Integer)
    '    功能说明:　返回扫描组字符串, 出错时返回"8-3400"
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function GetScanGroup(ByVal iChArr As Integer) As String
        On Error GoTo GetScanGroup_Error

        Dim iItmAddr As Integer
        Dim strGrpInfo As String
        Dim ibItmVal As Integer

        iItmAddr = ChannelParameters.BaseOffset + iChArr * ChannelParameters.RowStride + &HF

        ' Only the low three bits are read, so the degree bits written by SetCtdcsDegree do not
        ' affect the group. Code 7, and any run-time error, both yield "8-3400".
        ibItmVal = SoftAdjModule.FlashImage(iItmAddr) And &H7
        If ibItmVal = 0 Then
            strGrpInfo = "1-2700"
        ElseIf ibItmVal = 1 Then
            strGrpInfo = "2-2800"
        ElseIf ibItmVal = 2 Then
            strGrpInfo = "3-2900"
        ElseIf ibItmVal = 3 Then
            strGrpInfo = "4-3000"
        ElseIf ibItmVal = 4 Then
            strGrpInfo = "5-3100"
        ElseIf ibItmVal = 5 Then
            strGrpInfo = "6-3200"
        ElseIf ibItmVal = 6 Then
            strGrpInfo = "7-3300"
        Else
            strGrpInfo = "8-3400"
        End If

        Return strGrpInfo

GetScanGroup_Error:
        Return "8-3400"
    End Function

    '=============================================================================================================
    '    函数名称: Boolean SetCtdcsDegree(ByVal iCtDegree As Integer, ByVal iChArr As Integer)
    '    功能说明:　保存CTDCS等级
    '              SetCtdcsDegree=True, 执行成功, SetCtdcsDegree=False, 执行时出现异常
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function SetCtdcsDegree(ByVal iCtDegree As Integer, ByVal iChArr As Integer) As Boolean
        On Error GoTo SetCtdcsDegree_Error

        Dim iItmAddr As Integer

        iItmAddr = ChannelParameters.BaseOffset + iChArr * ChannelParameters.RowStride + &HF
        ' The degree lives in bits 3 and 4 (mask 0x18) of the same row byte that holds the scan
        ' group in bits 0 to 2. Those group bits are preserved here.
        SoftAdjModule.FlashImage(iItmAddr) = SoftAdjModule.FlashImage(iItmAddr) And Not &H18

        If Not (0 <= iCtDegree And iCtDegree <= 3) Then
            iCtDegree = 0    '默认值
        End If
        ' The old degree is cleared before the range check, so an out-of-range value still
        ' replaces it, with 0. For example, degree 2 ORs in 2 << 3 = 0x10.
        SoftAdjModule.FlashImage(iItmAddr) = SoftAdjModule.FlashImage(iItmAddr) Or (iCtDegree << 3)

        SetCtdcsDegree = True
        Exit Function

SetCtdcsDegree_Error:
        SetCtdcsDegree = False
    End Function

    '=============================================================================================================
    '    函数名称: Integer GetCtdcsDegree(ByVal iChArr As Integer)
    '    功能说明:　返回CTDCS等级
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.06.07-二        星期二
    '=============================================================================================================
    Function GetCtdcsDegree(ByVal iChArr As Integer) As Integer
        On Error GoTo GetCtdcsDegree_Error

        Dim iItmAddr As Integer

        iItmAddr = ChannelParameters.BaseOffset + iChArr * ChannelParameters.RowStride + &HF

        ' Example: row byte 0x1A masked with 0x18 gives 0x18, and shifting right by 3 gives degree
        ' 3.
        Return (SoftAdjModule.FlashImage(iItmAddr) And &H18) >> 3

GetCtdcsDegree_Error:
        Return 0
    End Function

    '=============================================================================================================
    '    函数名称: Boolean SetCtdcsCode(ByVal strCtdcsCode As String, ByVal iChArr As Integer)
    '    功能说明:　保存CTDCS代码
    '              SetCtdcsCode=True, 执行成功, SetCtdcsCode=False, 执行时出现异常
    '    strCtdcsCode 允许空值
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.08.15-一        星期一
    '=============================================================================================================
    Function SetCtdcsCode(ByVal strCtdcsCode As String, ByVal iChArr As Integer) As Boolean
        ' Stores an eight-hex-digit CTDCS code in bytes 3 to 7 of the signal record: byte 3 is the
        ' marker 0x5A, and bytes 4 to 7 hold the four code bytes in scrambled form. A valid code
        ' clears the channel's special code and refreshes that grid column, so setting either code
        ' through this module clears the other. An empty string or an invalid character clears
        ' bytes 3 to 7 silently. A wrong length shows message 1453 and also clears them. The
        ' function still returns True in all of these cases.
        On Error GoTo SetCtdcsCode_Error

        Dim iItmAddr As Integer
        Dim strTmp As String, i As Integer, s As String
        Dim iONPS(3) As Integer

        SetCtdcsCode = False
        iItmAddr = ChannelParameters.SignalBaseOffset + iChArr * 16

        ' Trim and UCase run before the length test, so " 1a2b3c4d " counts as eight valid
        ' characters.
        strCtdcsCode = UCase(Trim(strCtdcsCode))
        SetCtdcsCode = True
        '先判断长度为8，然后字符自动加+转大写, 按16进制取值, 最后将数据保存
        If strCtdcsCode = "" Or Len(strCtdcsCode) <> 8 Then
            SetCtdcsCode = False
            If Len(strCtdcsCode) > 0 Then
                MsgBox(StringTable.Texts(1453), MsgBoxStyle.Critical, StringTable.Texts(70))
            End If
        Else
            s = ""
            For i = 1 To 8
                strTmp = NormalizeHexChar(Mid(strCtdcsCode, i, 1))
                s &= strTmp
                If strTmp = "" Then
                    SetCtdcsCode = False
                End If
            Next
            strCtdcsCode = s
        End If

        ' SetCtdcsCode doubles as the validity flag at this point, so only a fully valid
        ' eight-digit code reaches the store branch.
        If SetCtdcsCode = True Then
            For i = 0 To 3
                iONPS(i) = CInt(Val("&H" & Mid(strCtdcsCode, i * 2 + 1, 2)))
            Next
            '逆异或处理
            iONPS(0) = iONPS(0) Xor CTDCS_XOR_DAT_1
            ' Byte 0 is only XORed. Bytes 1 to 3 subtract the already-scrambled byte 0 and a fixed
            ' offset, with 512 added to keep the value positive before the XOR and the 0xFF mask.
            ' Code "00000000" stores A6 6C 71 5A: byte 0 = 0 Xor 166 = 166; byte 1 = (512 - 166 -
            ' 234 = 112) Xor 28 = 108; byte 2 = 181 Xor 196 = 113; byte 3 = 263 Xor 93 = 346,
            ' masked to 90.
            iONPS(1) = ((iONPS(1) + 512 - iONPS(0) - 234) Xor CTDCS_XOR_DAT_2) And &HFF
            iONPS(2) = ((iONPS(2) + 512 - iONPS(0) - 165) Xor CTDCS_XOR_DAT_3) And &HFF
            iONPS(3) = ((iONPS(3) + 512 - iONPS(0) - 83) Xor CTDCS_XOR_DAT_4) And &HFF
            '保存数据
            SoftAdjModule.FlashImage(iItmAddr + 3) = &H5A
            SoftAdjModule.FlashImage(iItmAddr + 4) = iONPS(0)
            SoftAdjModule.FlashImage(iItmAddr + 5) = iONPS(1)
            SoftAdjModule.FlashImage(iItmAddr + 6) = iONPS(2)
            SoftAdjModule.FlashImage(iItmAddr + 7) = iONPS(3)
            ' Bit 1 of the stored byte 4 is copied into bit 1 of record byte 0x0F. In the example,
            ' 0xA6 has bit 1 set, so that bit is set.
            If (SoftAdjModule.FlashImage(iItmAddr + 4) And &H2) <> 0 Then
                SoftAdjModule.FlashImage(iItmAddr + &HF) = SoftAdjModule.FlashImage(iItmAddr + &HF) Or &H2
            Else
                SoftAdjModule.FlashImage(iItmAddr + &HF) = SoftAdjModule.FlashImage(iItmAddr + &HF) And Not &H2
            End If

            '更新此值
            SetSpecialCode("", iChArr)
            ' The SetSpecialCode("") call above takes its clearing path and does not call back
            ' into this function, so the two setters do not recurse. The special-code column of
            ' ChannelInfoTable and the grid cell are then refreshed from the cleared record.
            RadioMain.ChannelInfoTable(iChArr, ChannelParameters.ChannelGroupInterval) = GetSpecialCode(iChArr)
            frmChannel.dgvChInfo.Item(ChannelParameters.ChannelGroupInterval, iChArr).Value = RadioMain.ChannelInfoTable(iChArr, ChannelParameters.ChannelGroupInterval)
        Else
            ' Empty or invalid input erases the marker and all four code bytes, so GetCtdcsCode
            ' returns an empty string for this channel afterwards.
            For i = 3 To 7
                SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
            Next
        End If

        SetCtdcsCode = True
        Exit Function

SetCtdcsCode_Error:
        SetCtdcsCode = False
    End Function

    Function GetCtdcsCode(ByVal iChArr As Integer) As String
        ' Decodes the code stored by SetCtdcsCode when byte 3 of the signal record is 0x5A;
        ' otherwise, or on a run-time error, it returns an empty string.
        On Error GoTo GetCtdcsCode_Error

        Dim iItmAddr As Integer
        Dim i As Integer
        Dim iONPS(15) As Byte
        Dim b_Ctdcs(15) As String
        Dim strCode As String
        Dim iTmp As Integer

        strCode = ""

        iItmAddr = ChannelParameters.SignalBaseOffset + iChArr * 16
        If SoftAdjModule.FlashImage(iItmAddr + &H3) = &H5A Then
            iTmp = SoftAdjModule.FlashImage(iItmAddr + &H4)
            iONPS(0) = iTmp Xor CTDCS_XOR_DAT_1
            ' Undoes SetCtdcsCode using the raw stored byte 4. From A6 6C 71 5A: byte 1 = (108 Xor
            ' 28) + 166 + 234 = 512, masked to 0. Bytes 2 and 3 come to 512 and 256, which also
            ' mask to 0, giving back "00000000".
            iONPS(1) = ((SoftAdjModule.FlashImage(iItmAddr + &H5) Xor CTDCS_XOR_DAT_2) + iTmp + 234) And &HFF
            iONPS(2) = ((SoftAdjModule.FlashImage(iItmAddr + &H6) Xor CTDCS_XOR_DAT_3) + iTmp + 165) And &HFF
            iONPS(3) = ((SoftAdjModule.FlashImage(iItmAddr + &H7) Xor CTDCS_XOR_DAT_4) + iTmp + 83) And &HFF

            b_Ctdcs(0) = ("0")
            b_Ctdcs(1) = ("1")
            b_Ctdcs(2) = ("2")
            b_Ctdcs(3) = ("3")
            b_Ctdcs(4) = ("4")
            b_Ctdcs(5) = ("5")
            b_Ctdcs(6) = ("6")
            b_Ctdcs(7) = ("7")
            b_Ctdcs(8) = ("8")
            b_Ctdcs(9) = ("9")
            b_Ctdcs(10) = ("A")
            b_Ctdcs(11) = ("B")
            b_Ctdcs(12) = ("C")
            b_Ctdcs(13) = ("D")
            b_Ctdcs(14) = ("E")
            b_Ctdcs(15) = ("F")

            strCode = ""
            For i = 0 To 3
                ' Each byte becomes two uppercase hex digits, high nibble first, so a marked
                ' record always yields eight characters.
                strCode &= b_Ctdcs((iONPS(i) And &HF0) \ 16)
                strCode &= b_Ctdcs(iONPS(i) And &HF)
            Next
        End If

        Return strCode

GetCtdcsCode_Error:
        Return ""
    End Function

    '=============================================================================================================
    '    函数名称: String NormalizeHexChar(ByVal strChar As String)
    '    功能说明:　分析CTC/DCS有效字符，处理OI自动转换为01
    '              NormalizeHexChar="" 表示出错，只使用于CTC/DCS
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.08.15-一        星期一
    '=============================================================================================================
    Function NormalizeHexChar(ByVal strChar As String) As String
        On Error GoTo NormalizeHexChar_Error

        Dim strRet As String

        strRet = ""
        If strChar = "0" Or strChar = "1" Or strChar = "2" Or strChar = "3" _
            Or strChar = "4" Or strChar = "5" Or strChar = "6" Or strChar = "7" _
            Or strChar = "8" Or strChar = "9" Or strChar = "A" Or strChar = "B" _
            Or strChar = "C" Or strChar = "D" Or strChar = "E" Or strChar = "F" Then
            strRet = strChar
        ElseIf strChar = "O" Or strChar = "o" Then
            strRet = "0"
        ElseIf strChar = "I" Or strChar = "i" Then
            strRet = "1"
        End If

        Return strRet

NormalizeHexChar_Error:
        Return strRet
    End Function

    '=============================================================================================================
    '    函数名称: Boolean ClearChannelData(ByVal iChArr As Integer)
    '    功能说明:　初始化信道份隐藏数据
    '              ClearChannelData=True, 执行成功, ClearChannelData=False, 执行时出现异常
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.07.25-一        星期一
    '=============================================================================================================
    Function ClearChannelData(ByVal iChArr As Integer) As Boolean
        ' Resets a channel's extra data block to 0xFF. The LYCG003 code uses 256-byte blocks:
        ' channels 0 to 15 at ConfigFieldBy and channels 0x80 to 0x8F at ConfigFieldBz. Other
        ' codes use 512-byte blocks for channels 0 to 15 and for BankOffset to BankOffset + 15.
        ' For example, channel 3 on a non-LYCG003 code clears ConfigFieldBy + 1536 through
        ' ConfigFieldBy + 2047. A channel in neither range changes nothing.
        On Error GoTo ClearChannelData_Error

        Dim iItmAddr As Integer
        Dim i As Integer

        '初始化信道份隐藏数据
        If ChannelParameters.ModelCode = "LYCG003" Then
            If iChArr <= 15 Then
                iItmAddr = ChannelParameters.ConfigFieldBy + iChArr * 256
                For i = 0 To &HFF
                    SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
                Next i
            End If

            If &H80 <= iChArr And iChArr <= &H8F Then
                iItmAddr = ChannelParameters.ConfigFieldBz + (iChArr - &H80) * 256
                For i = 0 To &HFF
                    SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
                Next i
            End If
        Else
            If iChArr <= 15 Then
                iItmAddr = ChannelParameters.ConfigFieldBy + iChArr * 512
                For i = 0 To &H1FF
                    SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
                Next
            End If

            If ChannelParameters.BankOffset <= iChArr And iChArr <= ChannelParameters.BankOffset + 15 Then
                iItmAddr = ChannelParameters.ConfigFieldBz + (iChArr - ChannelParameters.BankOffset) * 512
                For i = 0 To &H1FF
                    SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
                Next
            End If
        End If

        ClearChannelData = True
        Exit Function

ClearChannelData_Error:
        ClearChannelData = False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean SetSpecialCode(ByVal strSpeCode As String, ByVal iChArr As Integer)
    '    功能说明:　保存特殊代码
    '              SetSpecialCode=True, 执行成功, SetSpecialCode=False, 执行时出现异常
    '    strSpeCode 允许空值
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.08.15-一        星期一
    '=============================================================================================================
    Function SetSpecialCode(ByVal strSpeCode As String, ByVal iChArr As Integer) As Boolean
        ' Stores a four-character printable ASCII code in bytes 8 to 13 of the signal record: byte
        ' 8 is the marker 0x5A, and bytes 9 to 13 hold five bytes of TextCodec output keyed by the
        ' channel's first four row bytes. A wrong length shows message 1454, and any invalid input
        ' clears bytes 8 to 13. A valid code clears the CTDCS code through SetCtdcsCode(""), which
        ' does not call back, and refreshes that grid column. Returns True unless a run-time error
        ' occurs.
        On Error GoTo SetSpecialCode_Error

        Dim iItmAddr As Integer
        Dim i As Integer
        Dim iTmp As Integer, strOUPs As String
        Dim iProDat(3) As Byte
        Dim arrbytTmp() As Byte

        SetSpecialCode = True
        iItmAddr = ChannelParameters.SignalBaseOffset + iChArr * 16

        strSpeCode = Trim(strSpeCode)
        If strSpeCode = "" Or Len(strSpeCode) <> 4 Then
            SetSpecialCode = False
            If Len(strSpeCode) > 0 Then
                MsgBox(StringTable.Texts(1454), MsgBoxStyle.Critical, StringTable.Texts(70))
            End If
        End If

        For i = 1 To Len(strSpeCode)
            iTmp = Asc(Mid(strSpeCode, i, 1))
            ' A character below 0x20 or at 0x80 and above, such as a tab, makes the code invalid.
            If iTmp < &H20 Or iTmp >= &H80 Then
                SetSpecialCode = False
                Exit For
            End If
        Next

        For i = 1 To Len(strSpeCode)
            iTmp = Math.Abs(Asc(Mid(strSpeCode, i, 1)))
            If iTmp > 256 Then
                SetSpecialCode = False
                Exit For
            End If
        Next

        '保存数据
        If SetSpecialCode = False Then
            ' Bytes 8 to 13 cover the marker and the five payload bytes, so clearing them makes
            ' GetSpecialCode return an empty string for this channel.
            For i = 8 To &HD
                SoftAdjModule.FlashImage(iItmAddr + i) = &HFF
            Next
        Else
            '获取对讲机ID, 计算自己ID, 加密保存
            Dim strFre1 As String, strFre2 As String, strFre3 As String, strFre4 As String
            Dim iOneTime As Long

            ' The first four bytes of the channel row are converted with ToHexByte and joined in
            ' the order byte 3, 2, 1, 0. The result is parsed as one hex number, and that number
            ' is split back into iProDat with its low byte first.
            strFre1 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iChArr * ChannelParameters.RowStride + ChannelParameters.BaseOffset + &H0))
            strFre2 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iChArr * ChannelParameters.RowStride + ChannelParameters.BaseOffset + &H1))
            strFre3 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iChArr * ChannelParameters.RowStride + ChannelParameters.BaseOffset + &H2))
            strFre4 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iChArr * ChannelParameters.RowStride + ChannelParameters.BaseOffset + &H3))
            iOneTime = Val("&H" & strFre4 & strFre3 & strFre2 & strFre1)
            iProDat(0) = iOneTime And &HFF
            iProDat(1) = (iOneTime >> 8) And &HFF
            iProDat(2) = (iOneTime >> 16) And &HFF
            iProDat(3) = (iOneTime >> 24) And &HFF

            ' The CRC of those four bytes, folded to one byte by XORing its first two bytes, keys
            ' the encoder through SeedBytes(1). SeedBytes(0) is 0x9A only for this EncodeText call
            ' and is set back to 0 afterwards, and in the error handler, so later TextCodec users
            ' find it at 0.
            arrbytTmp = TextCodec.ComputeCrc16(iProDat)
            TextCodec.SeedBytes(1) = arrbytTmp(0) Xor arrbytTmp(1)
            TextCodec.SeedBytes(0) = &H9A
            strOUPs = TextCodec.EncodeText(strSpeCode)
            TextCodec.SeedBytes(0) = &H0

            SoftAdjModule.FlashImage(iItmAddr + &H8) = &H5A
            ' The first ten hex digits of the encoded text become five bytes at record offsets 9
            ' to 13.
            For i = 0 To 4
                SoftAdjModule.FlashImage(iItmAddr + &H9 + i) = Val("&H" & Mid(strOUPs, 1 + 2 * i, 2))
            Next

            '调用ctdcs函数刷新值到ctdcs控件
            SetCtdcsCode("", iChArr)
            ' GetCtdcsCode now returns an empty string for this channel, and the grid cell shows
            ' that.
            RadioMain.ChannelInfoTable(iChArr, ChannelParameters.ChannelGroupDelay) = GetCtdcsCode(iChArr)
            frmChannel.dgvChInfo.Item(ChannelParameters.ChannelGroupDelay, iChArr).Value = RadioMain.ChannelInfoTable(iChArr, ChannelParameters.ChannelGroupDelay)
        End If

        SetSpecialCode = True
        Exit Function

SetSpecialCode_Error:
        TextCodec.SeedBytes(0) = &H0
        SetSpecialCode = False
    End Function

    '=============================================================================================================
    '    函数名称: String GetSpecialCode(ByVal iChArr As Integer)
    '    功能说明:　获取字符串，失败返回""
    '    参数说明: 下标为非压缩处理
    '    调用函数:
    '    日期说明: 2011.08.15-一        星期一
    '=============================================================================================================
    Function GetSpecialCode(ByVal iChArr As Integer) As String
        On Error GoTo GetSpecialCode_Error

        Dim strCode As String
        Dim iItmAddr As Integer

        strCode = ""
        iItmAddr = ChannelParameters.SignalBaseOffset + iChArr * 16

        ' Only a record with the marker 0x5A at byte 8 is decoded. The five stored bytes are
        ' formatted as hex for TextCodec.DecodeText, and any result that is not exactly four
        ' characters is treated as no code.
        If SoftAdjModule.FlashImage(iItmAddr + &H8) = &H5A Then
            strCode = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iItmAddr + &H9))
            strCode &= RadioMain.ToHexByte(SoftAdjModule.FlashImage(iItmAddr + &HA))
            strCode &= RadioMain.ToHexByte(SoftAdjModule.FlashImage(iItmAddr + &HB))
            strCode &= RadioMain.ToHexByte(SoftAdjModule.FlashImage(iItmAddr + &HC))
            strCode &= RadioMain.ToHexByte(SoftAdjModule.FlashImage(iItmAddr + &HD))
            strCode = TextCodec.DecodeText(strCode)
            If Len(strCode) = 4 Then
                Return strCode
            End If
        End If

        Return ""

GetSpecialCode_Error:
        ' Resets SeedBytes(0) the same way SetSpecialCode's handler does.
        TextCodec.SeedBytes(0) = &H0
        Return ""
    End Function

    '=============================================================================================================
    '    函数名称: Boolean WriteClockStamp()
    '    功能说明:　写入当前时间
    '              WriteClockStamp=True, 执行成功, WriteClockStamp=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.08.16-二        星期二
    '=============================================================================================================
    Function WriteClockStamp() As Boolean
        On Error GoTo WriteClockStamp_Error

        MultiMain.IncrementOptMask()

        Dim iItmAddr As Integer
        Dim strDate As String
        Dim bHour As Byte, bMinute As Byte, bSecond As Byte

        ' Writes the current time as 16 ASCII bytes, "YYYY-MM-DD HH:MM", into ConfigFieldN +
        ' 0x310, the identity text slot, then reloads txtRadioInfo_5 so the form shows it. When
        ' the year is below 2010 nothing is written and nothing is reloaded, but the function
        ' still returns True.
        iItmAddr = ChannelParameters.ConfigFieldN + &H310

        ' Character positions in this text are fixed: year 1 to 4, month 6 to 7, day 9 to 10, hour
        ' 13 to 14, minute 16 to 17 and second 19 to 20. Every Mid call below relies on them.
        strDate = Format(Date.Now, "yyyy-MM-dd--HH-mm-ss")
        If CInt(Val(Mid(strDate, 1, 4))) >= 2010 Then
            ' Adding 48 turns a digit into its ASCII code, so "7" becomes 55.
            SoftAdjModule.FlashImage(iItmAddr + 0) = 48 + CType(Mid(strDate, 1, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 1) = 48 + CType(Mid(strDate, 2, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 2) = 48 + CType(Mid(strDate, 3, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 3) = 48 + CType(Mid(strDate, 4, 1), Byte)
            ' 0x2D is "-", 0x20 is a space and 0x3A is ":". Seconds are not stored in this 16-byte
            ' slot.
            SoftAdjModule.FlashImage(iItmAddr + 4) = &H2D
            SoftAdjModule.FlashImage(iItmAddr + 5) = 48 + CType(Mid(strDate, 6, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 6) = 48 + CType(Mid(strDate, 7, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 7) = &H2D
            SoftAdjModule.FlashImage(iItmAddr + 8) = 48 + CType(Mid(strDate, 9, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + 9) = 48 + CType(Mid(strDate, 10, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + &HA) = &H20

            SoftAdjModule.FlashImage(iItmAddr + &HB) = 48 + CType(Mid(strDate, 13, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + &HC) = 48 + CType(Mid(strDate, 14, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + &HD) = &H3A
            SoftAdjModule.FlashImage(iItmAddr + &HE) = 48 + CType(Mid(strDate, 16, 1), Byte)
            SoftAdjModule.FlashImage(iItmAddr + &HF) = 48 + CType(Mid(strDate, 17, 1), Byte)

            ' Model 0x71 with VersionByte upper nibble 1 also gets a longer stamp at ConfigFieldN
            ' + 0x1FE0. It holds the date, a comma (0x2C), the time with seconds, ".01", a weekday
            ' digit, and 0xFF at offset 0x1F. Bytes 0x17 to 0x1E are left as they were.
            If DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10 Then
                iItmAddr = ChannelParameters.ConfigFieldN + &H1FE0
                SoftAdjModule.FlashImage(iItmAddr + 0) = 48 + CType(Mid(strDate, 1, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 1) = 48 + CType(Mid(strDate, 2, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 2) = 48 + CType(Mid(strDate, 3, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 3) = 48 + CType(Mid(strDate, 4, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 4) = &H2D
                SoftAdjModule.FlashImage(iItmAddr + 5) = 48 + CType(Mid(strDate, 6, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 6) = 48 + CType(Mid(strDate, 7, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 7) = &H2D
                SoftAdjModule.FlashImage(iItmAddr + 8) = 48 + CType(Mid(strDate, 9, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + 9) = 48 + CType(Mid(strDate, 10, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &HA) = &H2C
                SoftAdjModule.FlashImage(iItmAddr + &HB) = 48 + CType(Mid(strDate, 13, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &HC) = 48 + CType(Mid(strDate, 14, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &HD) = &H3A
                SoftAdjModule.FlashImage(iItmAddr + &HE) = 48 + CType(Mid(strDate, 16, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &HF) = 48 + CType(Mid(strDate, 17, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &H10) = &H3A
                SoftAdjModule.FlashImage(iItmAddr + &H11) = 48 + CType(Mid(strDate, 19, 1), Byte)
                SoftAdjModule.FlashImage(iItmAddr + &H12) = 48 + CType(Mid(strDate, 20, 1), Byte)

                ' The hour, minute and second are read back from the digits just written, not from
                ' the clock.
                bHour = ((SoftAdjModule.FlashImage(iItmAddr + &HB) - 48) * 10 + (SoftAdjModule.FlashImage(iItmAddr + &HC) - 48))
                bMinute = ((SoftAdjModule.FlashImage(iItmAddr + &HE) - 48) * 10 + (SoftAdjModule.FlashImage(iItmAddr + &HF) - 48))
                bSecond = ((SoftAdjModule.FlashImage(iItmAddr + &H11) - 48) * 10 + (SoftAdjModule.FlashImage(iItmAddr + &H12) - 48))
                ' The stored seconds are advanced by 9 when hour < 23, minute < 59 and second <
                ' 49; for example, 10:15:40 becomes 10:15:49. Otherwise the stamp keeps the
                ' current time.
                If bHour < 23 And bMinute < 59 And bSecond < 49 Then
                    bSecond += 9
                    If bSecond >= 60 Then
                        bSecond -= 60
                        bMinute += 1
                        If bMinute >= 60 Then
                            bMinute -= 60
                            bHour += 1
                        End If
                    End If
                    SoftAdjModule.FlashImage(iItmAddr + &HB) = bHour \ 10 + 48
                    SoftAdjModule.FlashImage(iItmAddr + &HC) = bHour Mod 10 + 48
                    SoftAdjModule.FlashImage(iItmAddr + &HE) = bMinute \ 10 + 48
                    SoftAdjModule.FlashImage(iItmAddr + &HF) = bMinute Mod 10 + 48
                    SoftAdjModule.FlashImage(iItmAddr + &H11) = bSecond \ 10 + 48
                    SoftAdjModule.FlashImage(iItmAddr + &H12) = bSecond Mod 10 + 48
                End If
                ' ".01" follows the seconds, as the bytes 0x2E, 0x30 and 0x31.
                SoftAdjModule.FlashImage(iItmAddr + &H13) = &H2E
                SoftAdjModule.FlashImage(iItmAddr + &H14) = &H30
                SoftAdjModule.FlashImage(iItmAddr + &H15) = &H31

                Dim iWeekDay As Integer
                iWeekDay = DateAndTime.Weekday(Now, FirstDayOfWeek.Sunday)
                ' Weekday with Sunday as the first day returns 1 to 7, so the stored digit runs
                ' from "0" for Sunday to "6" for Saturday.
                SoftAdjModule.FlashImage(iItmAddr + &H16) = 48 + iWeekDay - 1
                SoftAdjModule.FlashImage(iItmAddr + &H1F) = &HFF
            End If

            '更新
            LoadIdentityText()
        End If

        MultiMain.DecrementOptMask()
        Return True

WriteClockStamp_Error:
        MultiMain.DecrementOptMask()
        Return False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean RunFullWriteProcess(void)
    '    功能说明:　一键生成默认文件
    '              RunFullWriteProcess=True, 执行成功, RunFullWriteProcess=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.09.08-四        星期四
    '=============================================================================================================
    Function RunFullWriteProcess() As Boolean
        ' Builds default files in one batch for the connected radio. It connects, logs the IAP and
        ' APP blocks, then searches a fixed folder tree for Config.def files whose model and ID
        ' match the radio. For each match it loads the Blank file, writes it to the radio, reads
        ' the full image back, saves it as the Blank, Blank_Eng (if present) and V10 files in the
        ' same folder, and starts a helper program there. Progress lines go to listboxRadioInfo_0.
        On Error GoTo RunFullWriteProcess_Error

        Dim bOK1 As Boolean
        Dim strMainPath As String
        Dim strSrcFilePath As String, strDesFilePath As String, strDesFilePath2 As String, strDesFilePath3 As String
        Dim arrbytId(6) As Byte, arrbytRoData(6) As Byte, i As Integer, strTmp As String, strTmp2 As String, iTmp As Integer
        Dim b_Chk0Ori As Boolean, b_Chk1Ori As Boolean

        ' The two band checkboxes are changed during the batch. These saved states are restored at
        ' the end, after a successful read, and in the error handler.
        b_Chk0Ori = frmRadioInfo.chkRadioInfo_0.Checked
        b_Chk1Ori = frmRadioInfo.chkRadioInfo_1.Checked

        ' iTmp is both the next line number and the insert position. The list starts empty, so
        ' inserting at iTmp appends, and selecting that index scrolls the newest line into view.
        frmRadioInfo.listboxRadioInfo_0.Items.Clear()
        iTmp = 0
        Dim iFileCtr As Integer = 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "开始处理, 请稍候...")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1

        '检查是否为正确机型
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "正在读取IAP/APP/ID并显示版本...")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        DeviceInfo.LogProgress(StringTable.Texts(1126) & "......")
        ' A failed connection logs and returns False at once, before any checkbox or flag has been
        ' changed.
        If DeviceInfo.ConnectRadio(3) = False Then
            DeviceInfo.LogProgress(StringTable.Texts(1132) & StringTable.Texts(1130))
            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "读取IAP/APP/ID并显示版本: 失败!")
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
            iTmp += 1
            Return False
        Else
            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "读取IAP/APP/ID并显示版本: 成功!")
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
            iTmp += 1
        End If

        '设置编程器ID
        strTmp = "IAP="
        strTmp2 = "APP="
        ' Seven bytes of each block are logged as hex. arrbytRoData keeps the APP block, and its
        ' bytes 6, 1 and 0 are compared with each Config.def.
        For i = 0 To 6
            strTmp &= SoftAdjModule.PadLeftString(Hex(SoftAdjModule.SecondaryInfoBlock(i)), "0", 2) & " "
            arrbytId(i) = SoftAdjModule.SecondaryInfoBlock(i)
            strTmp2 &= SoftAdjModule.PadLeftString(Hex(SoftAdjModule.PrimaryInfoBlock(i)), "0", 2) & " "
            arrbytRoData(i) = SoftAdjModule.PrimaryInfoBlock(i)
        Next
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strTmp)
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strTmp2)
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1

        '获取主路径
        strMainPath = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "主路径: " & strMainPath)
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1

        '遍历目录搜索Config.def文件
        For Each strSrcFilePath In My.Computer.FileSystem.GetFiles(strMainPath, FileIO.SearchOption.SearchAllSubDirectories, "Config.def")
            ' The Config.def at the root of the search folder is skipped. Every other one must
            ' match the radio through MatchConfigFile on Radio_Model, Radio_Id_High and
            ' Radio_Id_Low.
            If strSrcFilePath = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\Config.def" Then
                bOK1 = False
            Else
                bOK1 = MatchConfigFile(arrbytRoData(6), arrbytRoData(1), arrbytRoData(0), strSrcFilePath)
            End If
            If bOK1 = True Then
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ":                                                     ")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ":                                                     ")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": ======================================================================================")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "正在处理: 第 " & iFileCtr & " 个, 请稍候...")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                iFileCtr += 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": ======================================================================================")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strSrcFilePath)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1

                ' File names use the model byte in decimal twice. Model byte 100 gives
                ' "Blank_100.la100", "Blank_100_Eng.la100" and "V10_100.la100", placed beside the
                ' matching Config.def.
                strDesFilePath = (System.IO.Path.GetDirectoryName(strSrcFilePath) & "\Blank_" & arrbytRoData(6) & ".la" & arrbytRoData(6))
                strDesFilePath2 = (System.IO.Path.GetDirectoryName(strSrcFilePath) & "\Blank_" & arrbytRoData(6) & "_Eng.la" & arrbytRoData(6))
                strDesFilePath3 = (System.IO.Path.GetDirectoryName(strSrcFilePath) & "\V10_" & arrbytRoData(6) & ".la" & arrbytRoData(6))
                Dim strTimeFilePath As String
                strTimeFilePath = System.IO.Path.GetDirectoryName(strSrcFilePath) & "\设置写频软件时间.exe"

                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strDesFilePath)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1
                If System.IO.File.Exists(strDesFilePath2) Then
                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strDesFilePath2)
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                    iTmp += 1
                End If

                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & strDesFilePath3)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                iTmp += 1

                ' Nothing is written to the radio unless the Blank file loads. A failed load logs
                ' one line and moves on to the next Config.def.
                If SoftAdjModule.LoadImageFile(strDesFilePath, True) = True Then
                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "正在写入Blank_*文件,请稍候...")
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                    iTmp += 1

                    ' Before the write, both band checkboxes are cleared and option flags 6 to 10
                    ' and the two Gw3650Module flags are set. The read step further down checks
                    ' both boxes and sets flags 1 to 5 instead.
                    frmRadioInfo.chkRadioInfo_0.Checked = False
                    frmRadioInfo.chkRadioInfo_1.Checked = False
                    ChannelParameters.EnableConfigOption6 = True : ChannelParameters.EnableConfigOption7 = False : ChannelParameters.EnableConfigOption8 = True : ChannelParameters.EnableConfigOption9 = False : ChannelParameters.EnableConfigOption10 = True
                    Gw3650Module.ConfigFlagOne = False : Gw3650Module.ConfigFlagTwo = False
                    ' A write failure logs one line and skips the read and save steps for this
                    ' file only; the loop continues with the next Config.def.
                    If DeviceInfo.WriteBlankData() = True Then
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "写入Blank_*文件: 成功!")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                        iTmp += 1

                        RadioMain.DelayMilliseconds(5000, 1)
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "正在读取对讲机全部数据,请稍候...")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                        iTmp += 1

                        frmRadioInfo.chkRadioInfo_0.Checked = True
                        frmRadioInfo.chkRadioInfo_1.Checked = True
                        ChannelParameters.EnableConfigOption1 = True : ChannelParameters.EnableConfigOption2 = False : ChannelParameters.EnableConfigOption3 = True : ChannelParameters.EnableConfigOption4 = False : ChannelParameters.EnableConfigOption5 = True
                        Gw3650Module.ConfigFlagOne = False : Gw3650Module.ConfigFlagTwo = False
                        ' A failed read logs and leaves every target file for this match unsaved.
                        ' The checkboxes stay checked until the restore after the loop.
                        If DeviceInfo.ReadAllData() = True Then
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "读取对讲机全部数据: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                            iTmp += 1

                            ' The image just read is saved to all target files, with Blank_Eng
                            ' saved only when that file already exists. Then the original checkbox
                            ' states are restored.
                            SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strDesFilePath)
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "保存Blank文件: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                            iTmp += 1
                            If System.IO.File.Exists(strDesFilePath2) Then
                                SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strDesFilePath2)
                                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "保存Blank_Eng文件: 成功!")
                                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                                iTmp += 1
                            End If

                            SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strDesFilePath3)
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "保存V10文件: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                            iTmp += 1
                            frmRadioInfo.chkRadioInfo_0.Checked = b_Chk0Ori
                            frmRadioInfo.chkRadioInfo_1.Checked = b_Chk1Ori

                            ' Process.Start throws if the helper program is missing. The throw
                            ' jumps to the error handler and ends the whole batch, including any
                            ' Config.def files not yet visited.
                            Process.Start(strTimeFilePath)
                        Else
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "读取对讲机全部数据: 失败!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                            iTmp += 1
                        End If
                    Else
                        '失败
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "写入Blank_*文件: 失败!")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                        iTmp += 1
                    End If
                Else
                    '读取文件失败
                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "读取硬盘中的文件:默认文件: 失败!")
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
                    iTmp += 1
                End If
            End If
        Next

        ' The closing lines and the checkbox restore also run when no Config.def matched, so True
        ' means the search finished, not that any file was written.
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ":                                                     ")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ":                                                     ")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": ======================================================================================")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "恭喜! 已完成所有操作!")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": ======================================================================================")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.chkRadioInfo_0.Checked = b_Chk0Ori
        frmRadioInfo.chkRadioInfo_1.Checked = b_Chk1Ori

        RunFullWriteProcess = True
        Exit Function

RunFullWriteProcess_Error:
        ' Error path: it logs a generic line, restores the checkboxes and returns False; the loop
        ' does not resume.
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iTmp, SoftAdjModule.PadLeftString(iTmp, "0", 3) & ": " & "出现未知错误!")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iTmp
        iTmp += 1
        frmRadioInfo.chkRadioInfo_0.Checked = b_Chk0Ori
        frmRadioInfo.chkRadioInfo_1.Checked = b_Chk1Ori
        RunFullWriteProcess = False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean MatchConfigFile(ByVal bytModel As Byte, ByVal bytIdHigh As Byte, ByVal bytIdLow As Byte, ByVal strSubPath As String)
    '    功能说明:　检查配置文件中的机型和ID是否一致
    '              MatchConfigFile=True, 表示成功, MatchConfigFile=False, 表示失败
    '    参数说明: [In]strSubPath 文件路径
    '    调用函数:
    '    日期说明: 2011.08.21-日        星期日
    '=============================================================================================================
    Function MatchConfigFile(ByVal bytModel As Byte, ByVal bytIdHigh As Byte, ByVal bytIdLow As Byte, ByVal strSubPath As String) As Boolean
        ' Compares three Soft_Cfg keys of the INI file at strSubPath with the radio's bytes and
        ' stops at the first mismatch. A missing key reads as the default "Error", which fails
        ' IsNumeric. A number above 255 makes the conversion to Byte raise an error, which the
        ' handler turns into False.
        On Error GoTo MatchConfigFile_Error

        Dim strData As String
        Dim str As String

        str = strSubPath
        strData = Space(256)
        GetPrivateProfileString("Soft_Cfg", "Radio_Model", "Error", strData, Len(strData), str)
        ' The buffer holds 256 characters and the API ends the value with a null, so the text
        ' before the first null is the value.
        strData = Left(strData, InStr(strData, vbNullChar) - 1)
        If strData = "Error" Or Not IsNumeric(strData) Then
            Return False
        End If
        ' The numeric text is converted to Byte before the comparison, so "100" equals a model
        ' byte of 100.
        If bytModel <> CType(strData, Byte) Then
            Return False
        End If

        str = strSubPath
        strData = Space(256)
        GetPrivateProfileString("Soft_Cfg", "Radio_Id_High", "Error", strData, Len(strData), str)
        strData = Left(strData, InStr(strData, vbNullChar) - 1)
        If strData = "Error" Or Not IsNumeric(strData) Then
            Return False
        End If
        If bytIdHigh <> CType(strData, Byte) Then
            Return False
        End If

        str = strSubPath
        strData = Space(256)
        GetPrivateProfileString("Soft_Cfg", "Radio_Id_Low", "Error", strData, Len(strData), str)
        strData = Left(strData, InStr(strData, vbNullChar) - 1)
        If strData = "Error" Or Not IsNumeric(strData) Then
            Return False
        End If
        If bytIdLow <> CType(strData, Byte) Then
            Return False
        End If

        Return True

MatchConfigFile_Error:
        Return False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean LoadMessageList(void)
    '    功能说明:　显示信息列表, 正确时返回True
    '    参数说明:
    '    修改记录:
    '    调用函数:
    '    日期说明: 2010.12.05
    '=============================================================================================================
    Function LoadMessageList() As Boolean
        On Error GoTo LoadMessageList_Error

        ' For the LYCG003 code with EnableCellCopy set, lists the stored messages from 32-byte
        ' slots starting at ConfigFieldBu and ending with the slot at ConfigFieldBv. Each line is
        ' the index formatted by PadLeftString, then " : ", then the decoded text, and the last
        ' added line is selected.
        If ChannelParameters.EnableCellCopy = True Then
            If ChannelParameters.ModelCode = "LYCG003" Then
                Dim strFixedCode As String
                Dim iCtr As Integer
                Dim i_Addr As Integer

                iCtr = 0
                i_Addr = ChannelParameters.ConfigFieldBu
                frmRadioInfo.listboxRadioInfo_1.Items.Clear()
                ' Step 32 moves one slot at a time, so at most (ConfigFieldBv - ConfigFieldBu) \
                ' 32 + 1 slots are visited.
                For i_Addr = ChannelParameters.ConfigFieldBu To ChannelParameters.ConfigFieldBv Step 32
                    ' WriteMessageList fills the whole area with 0xFF, so the list ends after the
                    ' last written slot. An empty message also starts with 0xFF, so it ends the
                    ' list at its own position.
                    If SoftAdjModule.FlashImage(i_Addr) = &HFF Then
                        Exit For
                    End If
                    strFixedCode = ReadBufferString(i_Addr, 32)
                    frmRadioInfo.listboxRadioInfo_1.Items.Add(SoftAdjModule.PadLeftString(iCtr, "0", 3) & " : " & strFixedCode)
                    frmRadioInfo.listboxRadioInfo_1.SelectedItem = frmRadioInfo.listboxRadioInfo_1.Items(frmRadioInfo.listboxRadioInfo_1.Items.Count - 1)
                    iCtr += 1
                Next
            End If
        End If

        LoadMessageList = True
        Exit Function

LoadMessageList_Error:
        Return False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean BuildReportHeader()
    '    功能说明: 生成报告头信息
    '              BuildReportHeader=True, 执行成功, BuildReportHeader=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.10.29-六        星期六
    '=============================================================================================================
    Function BuildReportHeader() As Boolean
        On Error GoTo BuildReportHeader_Error

        '自检信息
        ReportBuilder.lineIndex = 0

        ' Rebuilds the first five report lines from index 0: radio ID, PC name, time, and two
        ' blank lines. Each ChecksumBuffer byte is shifted by its own constant modulo 256 before
        ' ToHexByte; for example, a first byte of 200 gives (200 + 89) Mod 256 = 33.
        ReportBuilder.reportLines(ReportBuilder.lineIndex) = "Radio ID: " & RadioMain.ToHexByte((SoftAdjModule.ChecksumBuffer(0) + 89) Mod 256) & " " & RadioMain.ToHexByte((SoftAdjModule.ChecksumBuffer(1) + 66) Mod 256) & " " & RadioMain.ToHexByte((SoftAdjModule.ChecksumBuffer(2) + 55) Mod 256) & " " & RadioMain.ToHexByte((SoftAdjModule.ChecksumBuffer(3) + 173) Mod 256)
        ReportBuilder.lineIndex += 1

        Dim strPcName As String
        strPcName = (System.Environment.MachineName)
        ' Only the first 15 characters of the machine name are kept.
        If strPcName.Length > 15 Then
            strPcName = strPcName.Substring(0, 15)
        End If
        ReportBuilder.reportLines(ReportBuilder.lineIndex) = " PC Name: " & strPcName
        ReportBuilder.lineIndex += 1

        ' This uses the same format string as WriteClockStamp, so the time includes seconds.
        ReportBuilder.reportLines(ReportBuilder.lineIndex) = "Adj Time: " & Format(System.DateTime.Now, "yyyy-MM-dd--HH-mm-ss")
        ReportBuilder.lineIndex += 1

        ReportBuilder.reportLines(ReportBuilder.lineIndex) = " "
        ReportBuilder.lineIndex += 1

        ' lineIndex stays at 3 after this line. AppendReportLine increments before writing, so its
        ' first line goes to index 4 and replaces this blank, while index 3 stays free for
        ' AppendFrequencyCalibration.
        ReportBuilder.reportLines(ReportBuilder.lineIndex) = " "

        BuildReportHeader = True
        Exit Function

BuildReportHeader_Error:
        BuildReportHeader = False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean AppendReportLine(ByVal bStatus As Boolean, ByVal iItemSort As Integer, ByVal iItemArr As Integer, ByVal strInfo As String)
    '    功能说明: 追加测试报告行
    '              AppendReportLine=True, 执行成功, AppendReportLine=False, 执行时出现异常
    '    参数说明: [In]bStatus 处理成功标志
    '    调用函数:
    '    日期说明: 2011.10.29-六        星期六
    '=============================================================================================================
    Function AppendReportLine(ByVal bStatus As Boolean, ByVal iItemSort As Integer, ByVal iItemArr As Integer, ByVal strInfo As String) As Boolean
        On Error GoTo AppendReportLine_Error

        Dim strInsertInfo As String
        Dim strBtnInfo As String
        Dim strFreInfo As String

        strInsertInfo = ""
        ' Appends one measurement line. iItemSort 0 to 2 are power lines and use
        ' PowerFreqButtons(iItemArr); 3 and 4 are SQL lines and use SquelchFreqButtons(iItemArr).
        ' Any other iItemSort appends nothing. For example, sort 2 with button "462", strInfo
        ' "4.8" and bStatus True gives "Hi Pow: 462MHz   4.8w  OK  ".
        If bStatus = True Then
            ' "OK  " is four characters, the same width as "Fail".
            strBtnInfo = "OK  "
        Else
            strBtnInfo = "Fail"
        End If

        strFreInfo = ""
        If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
            strFreInfo = ReportBuilder.PowerFreqButtons(iItemArr).Text
        ElseIf iItemSort = 3 Or iItemSort = 4 Then
            strFreInfo = ReportBuilder.SquelchFreqButtons(iItemArr).Text
        End If

        ' For three specific ModelName values the button text "470" is reported as "477", and for
        ' a fourth, "420" as "422". AppendFrequencyCalibration uses the same model names with 477
        ' and 422.
        If ChannelParameters.ModelName = "Uniden_UH55" Or ChannelParameters.ModelName = "Uniden_UH65" Or ChannelParameters.ModelName = "Uniden_ADV25" Then
            If strFreInfo = "470" Then
                strFreInfo = "477"
            End If
        ElseIf ChannelParameters.ModelName = "Uniden_UH55_UJ_YT001" Then
            If strFreInfo = "420" Then
                strFreInfo = "422"
            End If
        End If

        If iItemSort = 0 Then
            strInsertInfo = "Lo Pow: " & strFreInfo & "MHz" & "   " & strInfo & "w  " & strBtnInfo
        ElseIf iItemSort = 1 Then
            strInsertInfo = "Mi Pow: " & strFreInfo & "MHz" & "   " & strInfo & "w  " & strBtnInfo
        ElseIf iItemSort = 2 Then
            strInsertInfo = "Hi Pow: " & strFreInfo & "MHz" & "   " & strInfo & "w  " & strBtnInfo
        ElseIf iItemSort = 3 Then
            strInsertInfo = "Na SQL: " & strFreInfo & "MHz" & "   " & strInfo & "   " & strBtnInfo
        ElseIf iItemSort = 4 Then
            strInsertInfo = "Wi SQL: " & strFreInfo & "MHz" & "   " & strInfo & "   " & strBtnInfo
        End If

        If strInsertInfo <> "" Then
            ' lineIndex is advanced before writing, so each line lands right after the current
            ' last one.
            ReportBuilder.lineIndex += 1
            ReportBuilder.reportLines(ReportBuilder.lineIndex) = strInsertInfo
        End If

        AppendReportLine = True
        Exit Function

AppendReportLine_Error:
        AppendReportLine = False
    End Function


    '=============================================================================================================
    '    函数名称: Boolean AppendFrequencyCalibration(ByVal iItemArr As Integer)
    '    功能说明: 追加频率校准信息
    '              AppendFrequencyCalibration=True, 执行成功, AppendFrequencyCalibration=False, 执行时出现异常
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.10.31-一        星期一
    '=============================================================================================================
    Function AppendFrequencyCalibration(ByVal iItemArr As Integer) As Boolean
        On Error GoTo AppendFrequencyCalibration_Error

        Dim strFre As String
        Dim n_SeerchFre As Integer

        ' Builds the target frequency text from a whole-MHz part and the digits of
        ' cboAutoTest_Power_SftFre, converts it to units where 100000 is 1 MHz, and compares it
        ' with ReportBuilder.MeasuredFrequency to set DeviationSign and FrequencyDeviation.
        If ChannelParameters.ModelName = "Uniden_UH55" Or ChannelParameters.ModelName = "Uniden_UH65" Or ChannelParameters.ModelName = "Uniden_ADV25" Then
            strFre = "477."
            strFre &= SoftAdjModule.PadLeftString(frmAutoTest.cboAutoTest_Power_SftFre.Text & "00", "0", 5)

        ElseIf ChannelParameters.ModelName = "Uniden_UH55_UJ_YT001" Then
            strFre = "422."
            strFre &= SoftAdjModule.PadLeftString(frmAutoTest.cboAutoTest_Power_SftFre.Text & "00", "0", 5)

        Else
            strFre = ReportBuilder.PowerFreqButtons(iItemArr).Text
            strFre &= "."
            strFre &= SoftAdjModule.PadLeftString(frmAutoTest.cboAutoTest_Power_SftFre.Text & "00", "0", 5)

        End If

        ' Text that is not numeric leaves n_SeerchFre at 0, so the deviation equals the measured
        ' value. For example, "462.12500" gives 46,212,500.
        If IsNumeric(strFre) = True Then
            n_SeerchFre = CDbl(strFre) * 100000
        End If

        ' A measurement equal to the target counts as "+" with a deviation of 0.
        If ReportBuilder.MeasuredFrequency >= n_SeerchFre Then
            ReportBuilder.DeviationSign = "+"
            ReportBuilder.FrequencyDeviation = ReportBuilder.MeasuredFrequency - n_SeerchFre
        Else
            ReportBuilder.DeviationSign = "-"
            ReportBuilder.FrequencyDeviation = n_SeerchFre - ReportBuilder.MeasuredFrequency
        End If

        Dim strSymbel As String, i_Chg As Integer
        strSymbel = ReportBuilder.DeviationSign
        i_Chg = ReportBuilder.FrequencyDeviation
        ' The deviation is capped at 127, halved, and applied around 0x80. Zero gives 128, +30
        ' gives 128 - 15 = 113, and -30 gives 143. The cap keeps the result between 65 and 191.
        If i_Chg > 127 Then
            i_Chg = 127
        End If
        If i_Chg = 0 Then
            i_Chg = &H80
        ElseIf strSymbel = "+" Then
            i_Chg = &H80 - (i_Chg \ 2)
        Else
            i_Chg = &H80 + (i_Chg \ 2)
        End If

        ' Index 3 is the slot that BuildReportHeader leaves free. With a measured value of
        ' 46,212,530 and the example target, the line reads "Fre:+113  462.12530". The same text
        ' is also passed to AddReportLine.
        ReportBuilder.reportLines(3) = "Fre:" & strSymbel & SoftAdjModule.PadLeftString(i_Chg, "0", 3) & "  " & (ReportBuilder.MeasuredFrequency / 100000).ToString("F5")
        ReportBuilder.AddReportLine("频率校准: " & ReportBuilder.reportLines(3))
        AppendFrequencyCalibration = True
        Exit Function

AppendFrequencyCalibration_Error:
        AppendFrequencyCalibration = False
    End Function

    '=============================================================================================================
    '    函数名称: Boolean WriteMessageList(ByVal arrstrBuf() As String, ByVal iStrCnt As Integer)
    '    功能说明: 保存信息列表
    '              WriteMessageList=True, 执行成功, WriteMessageList=False, 执行时出现异常
    '    参数说明: [In]arrstrBuf 要保存的信息
    '              [In]iStrCnt 信息条数
    '    调用函数:
    '    日期说明: 2011.12.02-五        星期五
    '=============================================================================================================
    Function WriteMessageList(ByVal arrstrBuf() As String, ByVal iStrCnt As Integer) As Boolean
        On Error GoTo WriteMessageList_Error

        Dim i As Integer
        Dim i_Addr As Integer

        ' Rewrites the message area for the LYCG003 code with EnableCellCopy set. Every byte from
        ' ConfigFieldBu to ConfigFieldBv is reset to 0xFF, then arrstrBuf(0) to arrstrBuf(iStrCnt
        ' - 1) go into consecutive 32-byte slots. iStrCnt must not exceed the array length or the
        ' number of slots.
        If ChannelParameters.EnableCellCopy = True Then
            If ChannelParameters.ModelCode = "LYCG003" Then
                i_Addr = ChannelParameters.ConfigFieldBu
                ' The clearing runs up to and including ConfigFieldBv, the same end address that
                ' LoadMessageList scans to.
                For i = i_Addr To ChannelParameters.ConfigFieldBv
                    SoftAdjModule.FlashImage(i) = &HFF
                Next
                ' Each slot gets a 248-bit budget: at most 31 ASCII bytes or 15 CJK characters.
                ' Every slot therefore keeps at least one trailing 0xFF, which ends the text when
                ' ReadBufferString reads it back.
                For i = 0 To iStrCnt - 1
                    WriteEncodedString(arrstrBuf(i), ChannelParameters.ConfigFieldBu + i * 32, 32, 248)
                Next
            End If
        End If

        WriteMessageList = True
        Exit Function

WriteMessageList_Error:
        WriteMessageList = False
    End Function

End Module
