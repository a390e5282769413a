' Keeps a set of DMR tone settings in sync between the shared flash mirror gbytMcuFlash, a
' module-level cache and the controls on frmDmrTone. Eighteen on/off items live as single bits in
' three bytes at _regionBase + &H1B0 to &H1B2. Four numeric options each take one whole byte at
' _regionBase + &H10A to &H10D. InitOperation is the entry point: it loads the region base and
' item count from external settings, reads the mirror into the cache through LoadConfig, wires
' control events once and draws the form with ShowForm. After that, control events go through
' SetItem and SetOption, which write the cache and the mirror together and then redraw, while the
' _isUpdatingUi flag stops that redraw from feeding back into the handlers.
Option Compare Text

Module DmrToneSettings

    '-------------------------------------------------------------------------------
    ' DMR 门限音设置：镜像读写与 frmDmrTone 界面
    '-------------------------------------------------------------------------------

    ' ----- 镜像偏移常量 -----
    Friend Const DMR_TONE_CHK_OFF As Integer = &H1B0

    ''' <summary>
    ''' Offsets of the four one-byte options, relative to _regionBase; each byte holds an index from
    ''' 0 up to the matching _MAX constant below.
    ''' </summary>
    Friend Const DMR_TONE_OPT_TALK As Integer = &H10A
    Friend Const DMR_TONE_OPT_ANATX As Integer = &H10B
    Friend Const DMR_TONE_OPT_PWRON As Integer = &H10C
    Friend Const DMR_TONE_OPT_CALL As Integer = &H10D

    ' ----- 选项上限及出厂默认值 -----
    Friend Const DMR_TONE_OPT_TALK_MAX As Integer = 3  ' 0=No Tone, 1=Anin, 2=Dgtal, 3=Both
    Friend Const DMR_TONE_OPT_ANATX_MAX As Integer = 2  ' 0=Off, 1=1050Hz, 2=1750Hz
    Friend Const DMR_TONE_OPT_PWRON_MAX As Integer = 7  ' 0=Off, 1~7
    Friend Const DMR_TONE_OPT_CALL_MAX As Integer = 10 ' 0=Off, 1~10

    ''' <summary>
    ''' Defaults used when an option byte reads &amp;HFF, is above its maximum, or when _regionBase
    ''' is not positive.
    ''' </summary>
    Friend Const DMR_TONE_OPT_TALK_DEF As Integer = 3
    Friend Const DMR_TONE_OPT_ANATX_DEF As Integer = 0
    Friend Const DMR_TONE_OPT_PWRON_DEF As Integer = 0
    Friend Const DMR_TONE_OPT_CALL_DEF As Integer = 0

    ' ----- CheckBox 门限音布尔项索引，与 chkDmrTone_XX 一一对应，共 18 项 -----
    Friend Const DMR_TONE_ITEM_ALL As Integer = 18

    ' ----- 未编程字节标志 -----
    Friend Const DMR_TONE_FLAG_BLANK As Byte = &HFF

    ' ----- 本模块使用的静态字符串常量索引 -----
    Friend Const DMR_TONE_STR_GRP As Integer = 3770
    ''' <summary>
    ''' Indexes into the mstrSoftFace string table, read through GetText for the form title, the
    ''' combo labels and the combo entries.
    ''' </summary>
    Friend Const DMR_TONE_STR_TALK As Integer = 3772
    Friend Const DMR_TONE_STR_ANATX As Integer = 3777
    Friend Const DMR_TONE_STR_PWRON As Integer = 3781
    Friend Const DMR_TONE_STR_CALL As Integer = 3823
    Friend Const DMR_TONE_STR_OFF As Integer = 3778
    Friend Const DMR_TONE_STR_PWRON_PRE As Integer = 3782 ' 开机音选项前缀

    ''' <summary>
    ''' Entry texts for the combos; the order in which FillCombo adds them fixes which option value
    ''' each list position stands for.
    ''' </summary>
    Friend Const DMR_TONE_STR_TALK_NO As Integer = 3773
    Friend Const DMR_TONE_STR_TALK_ANA As Integer = 3774
    Friend Const DMR_TONE_STR_TALK_DIG As Integer = 3775
    Friend Const DMR_TONE_STR_TALK_BOTH As Integer = 3776
    Friend Const DMR_TONE_STR_FREQ1050 As Integer = 3779
    Friend Const DMR_TONE_STR_FREQ1750 As Integer = 3780

    ''' <summary>
    ''' Hover texts for the four combos, joined to their label text in ShowControlTip.
    ''' </summary>
    Friend Const DMR_TONE_STR_TIP_TALK As Integer = 3802
    Friend Const DMR_TONE_STR_TIP_ANATX As Integer = 3803
    Friend Const DMR_TONE_STR_TIP_PWRON As Integer = 3804
    Friend Const DMR_TONE_STR_TIP_CALL As Integer = 3824
    Friend Const DMR_TONE_STR_TIP_PAGE As Integer = 3825 ' 预留，当前未使用

    '-------------------------------------------------------------------------------
    ' 模块状态
    '-------------------------------------------------------------------------------
    Friend Const DMRTONE_CHK_BOXCOL As Integer = 228

    ''' <summary>
    ''' DefaultRegionAddress is only the fallback passed to ReadExtSetting; LoadExtConfig replaces
    ''' _regionBase with the configured value, and every offset in this module is added to
    ''' _regionBase before indexing gbytMcuFlash.
    ''' </summary>
    Friend DefaultRegionAddress As Integer = &H58A000 ' 默认镜像起始偏移
    Friend _regionBase As Integer = DefaultRegionAddress ' 本模块镜像起始偏移

    ''' <summary>
    ''' Limits how many of the 18 items are shown and saved; LoadExtConfig keeps it within 0 to 18,
    ''' and 0 hides the page.
    ''' </summary>
    Friend _itemCount As Integer = 0       ' 本机型显示条目数，按配置赋值
    ''' <summary>
    ''' Prevents AddHandler from running a second time, which would make each event call its handler
    ''' more than once.
    ''' </summary>
    Friend _handlersWired As Boolean = False  ' 控件事件是否已绑定
    Friend _isOperating As Boolean = False    ' 界面是否已启用
    ''' <summary>
    ''' True while code rather than the user changes control values; OnCheckChanged and
    ''' OnComboChanged return early while it is set.
    ''' </summary>
    Friend _isUpdatingUi As Boolean = False  ' 界面刷新中，屏蔽控件事件
    ''' <summary>
    ''' These parallel arrays share one index 0 to 17: item i is bit ToneBitIndexes(i) of the byte
    ''' at ToneOffsets(i), shown by the check box named _checkBoxNames(i) with texts ToneLabelIds(i)
    ''' and ToneTipIds(i).
    ''' </summary>
    Friend ToneOffsets() As Integer   ' 门限音CheckBox的SetBit偏移值
    Friend ToneBitIndexes() As Integer   ' 门限音CheckBox的BIT位
    Friend ToneLabelIds() As Integer   ' 门限音CheckBox的说明字符串
    Friend ToneTipIds() As Integer   ' 门限音CheckBox的描述字符串
    Friend _checkBoxNames() As String    ' 门限音CheckBox的名称
    ''' <summary>
    ''' Nothing here means the mirror has not been read yet, which EnsureLoaded and
    ''' RefreshFromMirror test before loading.
    ''' </summary>
    Friend _toneStates() As Boolean   ' 门限音CheckBox勾选状态
    ''' <summary>
    ''' Cached option values, kept equal to the mirror bytes by SetOption and written back by
    ''' SaveConfig.
    ''' </summary>
    Friend _talkOption As Integer = DMR_TONE_OPT_TALK_DEF  ' 讲话音选项值
    Friend _anatxOption As Integer = DMR_TONE_OPT_ANATX_DEF ' 信令音选项值
    Friend _powerOnOption As Integer = DMR_TONE_OPT_PWRON_DEF ' 开机音选项值
    Friend _callOption As Integer = DMR_TONE_OPT_CALL_DEF  ' 呼叫音选项值

    '-------------------------------------------------------------------------------
    ' 初始化条目索引表（常量表，不依赖窗口控件），索引顺序与窗体 chkDmrTone_00~17 一致
    '-------------------------------------------------------------------------------
    Friend Function InitTables() As Boolean
        On Error GoTo Label99
        ' The tables are built once; a non-Nothing ToneOffsets means all five arrays are already
        ' filled, so later calls return at once.
        If ToneOffsets IsNot Nothing Then Return True

        ReDim ToneOffsets(DMR_TONE_ITEM_ALL - 1)
        ReDim ToneBitIndexes(DMR_TONE_ITEM_ALL - 1)
        ReDim ToneLabelIds(DMR_TONE_ITEM_ALL - 1)
        ReDim ToneTipIds(DMR_TONE_ITEM_ALL - 1)
        ReDim _checkBoxNames(DMR_TONE_ITEM_ALL - 1)

        Dim intIdx As Integer

        ' The items cover byte &H1B0 bits 0 to 7, byte &H1B1 bits 0 to 4 and 6 to 7, and byte
        ' &H1B2 bits 0 to 2, so bit 5 of &H1B1 has no item; for example, index 13 maps to byte
        ' &H1B1 bit 6.
        Dim OPSET() As Integer = {&H1B0, &H1B0, &H1B0, &H1B0, &H1B0, &H1B0, &H1B0, &H1B0, &H1B1, &H1B1, &H1B1, &H1B1, &H1B1, &H1B1, &H1B1, &H1B2, &H1B2, &H1B2}
        Dim OPBIT() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 0, 1, 2, 3, 4, 6, 7, 0, 1, 2}
        Dim OPSTR() As Integer = {3783, 3771, 3784, 3785, 3786, 3787, 3788, 3789, 3790, 3791, 3792, 3793, 3794, 3796, 3797, 3798, 3799, 3800}
        Dim OPTIP() As Integer = {3805, 3801, 3806, 3807, 3808, 3809, 3810, 3811, 3812, 3813, 3814, 3815, 3816, 3818, 3819, 3820, 3821, 3822}

        For intIdx = 0 To DMR_TONE_ITEM_ALL - 1
            ToneOffsets(intIdx) = OPSET(intIdx)
            ToneBitIndexes(intIdx) = OPBIT(intIdx)
            ToneLabelIds(intIdx) = OPSTR(intIdx)
            ToneTipIds(intIdx) = OPTIP(intIdx)
            ' Names run from chkDmrTone_00 to chkDmrTone_17; GetCheckBox and ShowControlTip use
            ' them to find and recognise the check boxes.
            _checkBoxNames(intIdx) = "chkDmrTone_" & Format(intIdx, "00")
        Next

        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_InitTable  261001_091349")
        Return False

    End Function

    ' 越镜像判断
    Private Function IsRegionFit() As Boolean
        ' ByVal： None
        ' Return: Boolean
        On Error GoTo Label99
        ' 初始化条目索引表
        If ToneOffsets Is Nothing Then
            ' The tables are built on first use, because LoadConfig and SaveConfig index them
            ' right after this check.
            If Not InitTables() Then Return False
        End If

        ' 判断镜像是否有定义
        If gbytMcuFlash Is Nothing Then Return False

        ' Bounds check against the end of the bit-item block; with _regionBase &H58A000 the mirror
        ' must be at least &H58A1B8 bytes long, and the option bytes at &H10A to &H10D lie below
        ' &H1B0, so this check covers them too.
        If _regionBase + DMR_TONE_CHK_OFF + 8 > gbytMcuFlash.Length Then
            ShowErr("modDmrTone->DmrTone_RegionFit 越镜像  261001_091350")
            Return False
        End If

        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_RegionFit  261001_091351")
        Return False
    End Function

    Friend Function LoadExtConfig() As Boolean
        On Error GoTo Label99
        ' The region base comes from the external setting, with DefaultRegionAddress used when the
        ' setting is absent.
        _regionBase = DmrComProtocol.ReadExtSetting("DmrConfig__FirAddr", DefaultRegionAddress)
        _itemCount = DMR_TONE_ITEM_ALL

        ' The item count starts at 18 and is replaced only when the ini value is numeric; a result
        ' of "Error" or any non-numeric text keeps 18.
        Dim strMax As String = ReadIni("DMR_ExtSet", "DmrTone_Chk_MaxCnt")

        If strMax <> "Error" AndAlso IsNumeric(strMax) Then
            Dim intVal As Integer = CInt(Val(strMax))
            ' Clamps the value to 0 to 18, so "25" gives 18 and "-3" gives 0, and 0 makes
            ' InitOperation hide the page.
            If intVal < 0 Then intVal = 0
            If intVal > DMR_TONE_ITEM_ALL Then intVal = DMR_TONE_ITEM_ALL
            _itemCount = intVal
        End If

        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_Get_ExtCfg  261001_091352")
        Return False
    End Function

    ' ---------- 内部工具函数 ----------
    ' 读取镜像中 ( _regionBase + iOff ) 处字节的 iBit 位是否为 1
    Private Function GetBit(iOff As Integer, iBit As Integer) As Boolean
        On Error GoTo Label99
        ' Bits outside 0 to 7 read as clear; the mask is 2^iBit, so bit 3 tests the byte against
        ' 8, and any exception, such as an index past the mirror, also yields False.
        If iBit < 0 OrElse iBit > 7 Then Return False
        If (gbytMcuFlash(_regionBase + iOff) And CByte(2 ^ iBit)) = 0 Then Return False
        Return True
Label99:
        Return False
    End Function

    ' 将镜像中 ( _regionBase + iOff ) 处字节的 iBit 位设为 bVal
    ' bVal = True：置 1；bVal = False：清 0
    Private Function SetBit(iOff As Integer, iBit As Integer, bVal As Boolean) As Boolean
        On Error GoTo Label99
        ' iBit 范围校验
        If iBit < 0 OrElse iBit > 7 Then Return False

        ' Read-modify-write keeps the other items that share this byte.
        Dim byteValue As Byte = gbytMcuFlash(_regionBase + iOff)

        If bVal Then
            byteValue = byteValue Or CByte(2 ^ iBit)
        Else
            ' Clearing uses the inverse mask: for bit 3 this is 255 - 8 = 247, so &HFF becomes
            ' &HF7 and the other seven bits keep their values.
            byteValue = byteValue And CByte(255 - 2 ^ iBit)
        End If

        ' 写回内存
        gbytMcuFlash(_regionBase + iOff) = byteValue
        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_SetBit  261001_091353")
        Return False
    End Function

    Private Function GetValue(iOff As Integer, iMax As Integer, iDef As Integer) As Integer
        On Error GoTo Label99
        ' A base of zero or less means no region is known, so the default is returned without
        ' reading the mirror.
        If _regionBase <= 0 Then Return iDef
        Dim byteValue As Byte = gbytMcuFlash(_regionBase + iOff)

        ' 未编程时返回出厂默认值
        If byteValue = DMR_TONE_FLAG_BLANK Then Return iDef

        ' 越界时返回出厂默认值
        If byteValue > iMax Then Return iDef

        ' A stored 5 for an option whose maximum is 3 therefore reads as the default, while a
        ' stored 2 reads as 2.
        Return byteValue
Label99:
        Return iDef
    End Function

    Private Function SetValue(iOff As Integer, iVal As Integer, iMax As Integer) As Boolean
        On Error GoTo Label99
        ' Values outside 0 to iMax are rejected without writing, so the mirror byte keeps its old
        ' content and the caller gets False.
        If iVal < 0 OrElse iVal > iMax Then Return False
        gbytMcuFlash(_regionBase + iOff) = CByte(iVal)
        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_SetVal  261001_091354")
        Return False
    End Function

    Friend Function LoadConfig() As Boolean
        On Error GoTo Label99
        ' 判断镜像是否有定义
        If Not IsRegionFit() Then Return False

        ' All 18 items are read regardless of _itemCount, so hidden items still hold the mirror's
        ' values in the cache.
        ReDim _toneStates(DMR_TONE_ITEM_ALL - 1)

        Dim i As Integer
        For i = 0 To DMR_TONE_ITEM_ALL - 1
            _toneStates(i) = GetBit(ToneOffsets(i), ToneBitIndexes(i))
        Next i

        ' Each option byte goes through GetValue, so blank or out-of-range bytes enter the cache
        ' as defaults.
        _talkOption = GetValue(DMR_TONE_OPT_TALK, DMR_TONE_OPT_TALK_MAX, DMR_TONE_OPT_TALK_DEF)
        _anatxOption = GetValue(DMR_TONE_OPT_ANATX, DMR_TONE_OPT_ANATX_MAX, DMR_TONE_OPT_ANATX_DEF)
        _powerOnOption = GetValue(DMR_TONE_OPT_PWRON, DMR_TONE_OPT_PWRON_MAX, DMR_TONE_OPT_PWRON_DEF)
        _callOption = GetValue(DMR_TONE_OPT_CALL, DMR_TONE_OPT_CALL_MAX, DMR_TONE_OPT_CALL_DEF)
        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_BufToCfg  261001_091355")
        Return False
    End Function

    Friend Function SaveConfig() As Boolean
        On Error GoTo Label99
        ' 判断镜像是否有定义
        If Not IsRegionFit() Then Return False
        If _toneStates Is Nothing Then Return False

        Dim i As Integer
        ' Only the first _itemCount items are written back; the bits of hidden items stay as they
        ' are in the mirror.
        For i = 0 To _itemCount - 1
            SetBit(ToneOffsets(i), ToneBitIndexes(i), _toneStates(i))
        Next i

        ' SetValue's result is ignored here; a cached value outside its range leaves that mirror
        ' byte unchanged.
        SetValue(DMR_TONE_OPT_TALK, _talkOption, DMR_TONE_OPT_TALK_MAX)
        SetValue(DMR_TONE_OPT_ANATX, _anatxOption, DMR_TONE_OPT_ANATX_MAX)
        SetValue(DMR_TONE_OPT_PWRON, _powerOnOption, DMR_TONE_OPT_PWRON_MAX)
        SetValue(DMR_TONE_OPT_CALL, _callOption, DMR_TONE_OPT_CALL_MAX)
        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_CfgToBuf  261001_091356")
        Return False
    End Function

    Friend Function EnsureLoaded() As Boolean
        On Error GoTo Label99
        ' The external config is reloaded on every call, but the mirror is read only while the
        ' cache is still Nothing; the result is False when no item is to be shown, which blocks
        ' SetItem and SetOption.
        If Not LoadExtConfig() Then Return False
        If _toneStates Is Nothing Then
            LoadConfig()
        End If
        Return (_itemCount > 0)

Label99:
        ShowErr("modDmrTone->DmrTone_EnsureLoaded  261001_091357")
        Return False
    End Function

    Friend Function SetItem(iIndex As Integer, bVal As Boolean) As Boolean
        On Error GoTo Label99
        If Not EnsureLoaded() Then Return False
        ' The index must fall within the shown items, so a hidden item cannot be changed through
        ' here.
        If iIndex < 0 OrElse iIndex >= _itemCount Then Return False

        _toneStates(iIndex) = bVal
        ' Cache and mirror are updated together, so no SaveConfig call is needed after a user
        ' change.
        SetBit(ToneOffsets(iIndex), ToneBitIndexes(iIndex), bVal)
        ' The redraw runs with _isUpdatingUi set, so setting chk.Checked inside ShowForm does not
        ' call back into this function.
        If _isOperating Then ShowForm()

        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_SetItem  261001_091358")
        Return False
    End Function

    Friend Function SetOption(iIndex As Integer, iVal As Integer) As Boolean
        On Error GoTo Label99
        If Not EnsureLoaded() Then Return False

        ' iIndex picks the option in combo order: 0 talk, 1 anatx, 2 power-on, 3 call; the cache
        ' changes only after SetValue accepts the value, so a rejected value leaves both cache and
        ' mirror as they were.
        Select Case iIndex
            Case 0
                If Not SetValue(DMR_TONE_OPT_TALK, iVal, DMR_TONE_OPT_TALK_MAX) Then Return False
                _talkOption = iVal
            Case 1
                If Not SetValue(DMR_TONE_OPT_ANATX, iVal, DMR_TONE_OPT_ANATX_MAX) Then Return False
                _anatxOption = iVal
            Case 2
                If Not SetValue(DMR_TONE_OPT_PWRON, iVal, DMR_TONE_OPT_PWRON_MAX) Then Return False
                _powerOnOption = iVal
            Case 3
                If Not SetValue(DMR_TONE_OPT_CALL, iVal, DMR_TONE_OPT_CALL_MAX) Then Return False
                _callOption = iVal
            Case Else
                Return False
        End Select

        If _isOperating Then ShowForm()
        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_SetOption  261001_091359")
        Return False
    End Function

    Friend Function GetItemName(iIndex As Integer) As String
        On Error GoTo Label99
        ' Returns an empty string until InitTables has run, or when the index is outside 0 to 17.
        If ToneLabelIds Is Nothing Then Return ""
        If iIndex < 0 OrElse iIndex > DMR_TONE_ITEM_ALL - 1 Then Return ""

        Return mstrSoftFace(ToneLabelIds(iIndex))
Label99:
        Return ""
    End Function

    Friend Function GetItemTip(iIndex As Integer) As String
        On Error GoTo Label99
        If ToneTipIds Is Nothing Then Return ""
        If iIndex < 0 OrElse iIndex > DMR_TONE_ITEM_ALL - 1 Then Return ""
        Return mstrSoftFace(ToneTipIds(iIndex))
Label99:
        Return ""
    End Function

    Friend Function ShowForm() As Boolean
        On Error GoTo Label99
        ' Does nothing until InitOperation has set _isOperating, so SetItem and SetOption can call
        ' this freely before the page is in use.
        If Not _isOperating Then Return True
        _isUpdatingUi = True

        ' 窗口标题：组名
        frmDmrTone.Text = GetText(DMR_TONE_STR_GRP)

        ' 更新每个 CheckBox：名称、勾选状态，仅显示 _itemCount 以内的条目
        Dim i As Integer
        ' All 18 boxes receive text and state, and boxes at or past _itemCount are hidden rather
        ' than skipped.
        For i = 0 To DMR_TONE_ITEM_ALL - 1
            Dim chk As CheckBox = GetCheckBox(i)
            If chk Is Nothing Then Continue For

            chk.Text = GetItemName(i)
            chk.Checked = _toneStates(i)
            chk.Visible = (i < _itemCount)
        Next i

        ' The column is aligned after the texts are set, because its width is taken from each
        ' box's preferred width.
        AlignCheckBoxColumn(DMRTONE_CHK_BOXCOL)

        ' 更新 4 个 Combo 及对应 Label
        FillCombo(0)
        FillCombo(1)
        FillCombo(2)
        FillCombo(3)

        _isUpdatingUi = False

        ApplyFormScale(frmDmrTone, 3)

        Return True

Label99:
        _isUpdatingUi = False
        ShowErr("modDmrTone->DmrTone_ShowFace  261001_110931")
        Return False
    End Function

    ' 供主窗体按需调用，确认是否启用扩展设置，并初始化门限音窗口
    Friend Function InitOperation() As Boolean
        On Error GoTo Label99
        ' Cleared first so that nothing redraws the page while setup is in progress; it is set
        ' again only after loading and wiring succeed.
        _isOperating = False
        ' With extended functions off, or with a zero item count, the page is hidden and True is
        ' returned, because that is a valid state and not an error.
        If Not ModeGate.ExtFuncEnabled Then
            SetPageVisible(False)
            Return True
        End If

        If Not LoadExtConfig() Then Return False
        If _itemCount <= 0 Then
            SetPageVisible(False)
            Return True
        End If

        SetPageVisible(True)

        ' A failed load leaves _isOperating False, so later SetItem and SetOption calls update
        ' data but never redraw.
        If Not LoadConfig() Then Return False

        ' Handlers are attached only on the first call that gets this far; later calls only reload
        ' and redraw.
        If Not _handlersWired Then
            ' The form itself is not among its own Controls, so its mouse events are wired
            ' separately below.
            WireControls(frmDmrTone)

            ' 绑定窗口鼠标事件，离开窗口清空提示文本
            AddHandler frmDmrTone.MouseEnter, AddressOf OnControlMouseEnter
            AddHandler frmDmrTone.MouseLeave, AddressOf OnControlMouseLeave

            _handlersWired = True
        End If

        _isOperating = True
        ResizeTip()
        ShowForm()

        Return True

Label99:
        ShowErr("modDmrTone->DmrTone_InitOp  261001_110932")
        Return False
    End Function

    '-------------------------------------------------------------------------------
    ' 窗口辅助
    '-------------------------------------------------------------------------------

    ' 获取字符串表中指定索引的静态字符串
    Private Function GetText(iIndex As Integer) As String
        On Error GoTo Label99
        Dim strVal As String = mstrSoftFace(iIndex)
        If strVal Is Nothing Then Return ""

        Return strVal
Label99:
        Return ""
    End Function

    ' 按 _checkBoxNames() 中的名称查找并返回 CheckBox 控件
    Private Function GetCheckBox(iIndex As Integer) As CheckBox
        On Error GoTo Label99
        If _checkBoxNames Is Nothing Then Return Nothing
        If iIndex < 0 OrElse iIndex > DMR_TONE_ITEM_ALL - 1 Then Return Nothing
        ' The search includes nested containers and takes the first match; a control of another
        ' type with that name makes CType throw, so the function returns Nothing.
        Dim foundCtrls() As Control = frmDmrTone.Controls.Find(_checkBoxNames(iIndex), True)
        If foundCtrls Is Nothing OrElse foundCtrls.Length = 0 Then Return Nothing
        Return CType(foundCtrls(0), CheckBox)
Label99:
        Return Nothing
    End Function

    ' 按控件名称 "cboDmrTone_0000" 格式查找并返回 ComboBox 控件
    Private Function GetComboBox(iIndex As Integer) As ComboBox
        On Error GoTo Label99
        ' The index is formatted as four digits, so index 2 looks for cboDmrTone_0002; GetLabel
        ' below follows the same pattern.
        Dim foundCtrls() As Control = frmDmrTone.Controls.Find("cboDmrTone_" & Format(iIndex, "0000"), True)
        If foundCtrls Is Nothing OrElse foundCtrls.Length = 0 Then Return Nothing
        Return CType(foundCtrls(0), ComboBox)
Label99:
        Return Nothing
    End Function

    ' 按控件名称 "lblDmrTone_0000" 格式查找并返回 Label 控件
    Private Function GetLabel(iIndex As Integer) As Label
        On Error GoTo Label99
        Dim foundCtrls() As Control = frmDmrTone.Controls.Find("lblDmrTone_" & Format(iIndex, "0000"), True)
        If foundCtrls Is Nothing OrElse foundCtrls.Length = 0 Then Return Nothing
        Return CType(foundCtrls(0), Label)
Label99:
        Return Nothing
    End Function

    ' 填充 Combo 选项和标签文本，并选中当前值
    Private Sub FillCombo(iIndex As Integer)
        On Error GoTo Label99
        Dim cboCtl As ComboBox = GetComboBox(iIndex)
        Dim lblCtl As Label = GetLabel(iIndex)
        If cboCtl Is Nothing Then Return

        ' Assigning SelectedIndex raises SelectedIndexChanged, which would otherwise write the
        ' value back through SetOption.
        _isUpdatingUi = True
        cboCtl.Items.Clear()

        Dim intCurrVal As Integer

        Select Case iIndex
            Case 0
                If lblCtl IsNot Nothing Then lblCtl.Text = GetText(DMR_TONE_STR_TALK)
                cboCtl.Items.Add(GetText(DMR_TONE_STR_TALK_NO))   ' 0=No Tone
                cboCtl.Items.Add(GetText(DMR_TONE_STR_TALK_ANA))   ' 1=Anin Tone
                cboCtl.Items.Add(GetText(DMR_TONE_STR_TALK_DIG))   ' 2=Dgtal Tone
                cboCtl.Items.Add(GetText(DMR_TONE_STR_TALK_BOTH))  ' 3=Both Tone
                intCurrVal = _talkOption
            Case 1
                If lblCtl IsNot Nothing Then lblCtl.Text = GetText(DMR_TONE_STR_ANATX)
                cboCtl.Items.Add(GetText(DMR_TONE_STR_OFF))      ' 0=OFF
                cboCtl.Items.Add(GetText(DMR_TONE_STR_FREQ1050)) ' 1=1050Hz
                cboCtl.Items.Add(GetText(DMR_TONE_STR_FREQ1750)) ' 2=1750Hz
                intCurrVal = _anatxOption
            Case 2
                If lblCtl IsNot Nothing Then lblCtl.Text = GetText(DMR_TONE_STR_PWRON)
                cboCtl.Items.Add(GetText(DMR_TONE_STR_OFF)) ' 0=OFF
                ' Entries 1 to 7 are the prefix text followed by a number, so list position n
                ' stands for option value n.
                For idx As Integer = 1 To DMR_TONE_OPT_PWRON_MAX
                    cboCtl.Items.Add(GetText(DMR_TONE_STR_PWRON_PRE) & " " & CStr(idx))
                Next idx
                intCurrVal = _powerOnOption
            Case 3
                If lblCtl IsNot Nothing Then lblCtl.Text = GetText(DMR_TONE_STR_CALL)
                cboCtl.Items.Add(GetText(DMR_TONE_STR_OFF)) ' 0=OFF
                ' Call entries are the plain numbers 1 to 10 after Off, giving 11 positions for
                ' the values 0 to 10.
                For idx As Integer = 1 To DMR_TONE_OPT_CALL_MAX
                    cboCtl.Items.Add(CStr(idx))
                Next idx
                intCurrVal = _callOption
            Case Else
                _isUpdatingUi = False
                Return
        End Select

        ' A cached value with no matching entry selects position 0, the Off or No Tone entry,
        ' instead of throwing.
        If intCurrVal < 0 OrElse intCurrVal > cboCtl.Items.Count - 1 Then intCurrVal = 0
        cboCtl.SelectedIndex = intCurrVal

        _isUpdatingUi = False
        Return
Label99:
        _isUpdatingUi = False
        ShowErr("modDmrTone->DmrTone_FillCbo  261001_110933")
    End Sub

    ' 计算控件相对窗口的左边距
    Private Function ControlLeftToForm(ctl As Control) As Integer
        Dim ctlCurr As Control = ctl
        Dim intLeft As Integer = 0
        On Error GoTo Label99

        ' Each Left is relative to its parent container, so summing along the chain gives the
        ' offset within the form; a box at Left 10 inside a panel at Left 200 yields 210.
        Do While ctlCurr IsNot Nothing AndAlso ctlCurr IsNot My.Forms.m_frmDmrTone
            intLeft += ctlCurr.Left
            ctlCurr = ctlCurr.Parent
        Loop

        Return intLeft
Label99:
        Return 0
    End Function

    Friend Function ShowTip(strText As String, Optional iLeft As Integer = -1) As Boolean
        On Error GoTo Label99
        ' Empty text hides the shared tip label instead of showing an empty strip.
        If strText = "" Then
            frmDmrTone.lblDmrTone_1000.Text = ""
            frmDmrTone.lblDmrTone_1000.Visible = False
            Return True
        End If

        If iLeft >= 0 Then
            ' The left edge is clamped to the range 4 to client width - 120; on a 500-pixel client
            ' an iLeft of 450 becomes 380.
            frmDmrTone.lblDmrTone_1000.Left = Math.Max(4, Math.Min(iLeft, frmDmrTone.ClientSize.Width - 120))
        End If

        frmDmrTone.lblDmrTone_1000.AutoSize = False
        frmDmrTone.lblDmrTone_1000.TextAlign = ContentAlignment.MiddleLeft
        ' The width reaches to 8 pixels short of the right edge but is never below 120; in the
        ' example above 500 - 8 - 380 = 112, so 120 is used.
        frmDmrTone.lblDmrTone_1000.Width = Math.Max(120, frmDmrTone.ClientSize.Width - 8 - frmDmrTone.lblDmrTone_1000.Left)
        frmDmrTone.lblDmrTone_1000.Text = strText
        frmDmrTone.lblDmrTone_1000.Visible = True

        Return True
Label99:
        Return False
    End Function

    Friend Function ShowControlTip(ctl As Control) As Boolean
        Dim strText As String = ""
        On Error GoTo Label99

        If ctl Is Nothing Then Return False

        ' Pointing at the bare form produces empty text, which hides the tip.
        If ctl Is My.Forms.m_frmDmrTone Then
            strText = ""
        ElseIf ctl.Name.StartsWith("chkDmrTone_") Then
            If Not _checkBoxNames Is Nothing Then
                Dim i As Integer
                For i = 0 To DMR_TONE_ITEM_ALL - 1
                    ' Under Option Compare Text this name match ignores letter case.
                    If _checkBoxNames(i) = ctl.Name Then
                        strText = GetItemName(i) & ": " & GetItemTip(i)
                        Exit For
                    End If
                Next
            End If
        ElseIf ctl.Name.StartsWith("cboDmrTone_0") OrElse ctl.Name.StartsWith("lblDmrTone_0") Then
            ' The last four characters are the combo number: for cboDmrTone_0002, Mid from
            ' position 12 of 15 gives "0002", which is 2.
            If IsNumeric(Mid(ctl.Name, Len(ctl.Name) - 3)) Then
                Select Case CInt(Mid(ctl.Name, Len(ctl.Name) - 3))
                    Case 0
                        strText = GetText(DMR_TONE_STR_TALK) & ": " & GetText(DMR_TONE_STR_TIP_TALK)
                    Case 1
                        strText = GetText(DMR_TONE_STR_ANATX) & ": " & GetText(DMR_TONE_STR_TIP_ANATX)
                    Case 2
                        strText = GetText(DMR_TONE_STR_PWRON) & ": " & GetText(DMR_TONE_STR_TIP_PWRON)
                    Case 3
                        strText = GetText(DMR_TONE_STR_CALL) & ": " & GetText(DMR_TONE_STR_TIP_CALL)
                End Select
            End If
        End If

        If strText = "" Then
            ShowTip("")
            Return True
        End If

        ' The tip is placed at the hovered control's left edge in form coordinates.
        ShowTip(strText, ControlLeftToForm(ctl))
        Return True
Label99:
        Return False
    End Function

    Private Sub WireControls(ctl As Control)
        On Error GoTo Label99
        Dim ctlCurr As Control
        ' Recurses into containers so that controls inside panels also get handlers, and every
        ' control, labels included, gets the mouse enter and leave handlers.
        For Each ctlCurr In ctl.Controls
            If TypeOf ctlCurr Is CheckBox Then
                AddHandler CType(ctlCurr, CheckBox).CheckedChanged, AddressOf OnCheckChanged
            ElseIf TypeOf ctlCurr Is ComboBox Then
                AddHandler CType(ctlCurr, ComboBox).SelectedIndexChanged, AddressOf OnComboChanged
                ' DropDownClosed shows the combo's tip again, because the leave handler keeps the
                ' tip while the list is open.
                AddHandler CType(ctlCurr, ComboBox).DropDownClosed, AddressOf OnComboDropClosed
            End If
            AddHandler ctlCurr.MouseEnter, AddressOf OnControlMouseEnter
            AddHandler ctlCurr.MouseLeave, AddressOf OnControlMouseLeave
            If ctlCurr.Controls.Count > 0 Then WireControls(ctlCurr)
        Next
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_WireCtl  261001_110934")
    End Sub

    Friend Sub OnCheckChanged(sender As Object, e As EventArgs)
        On Error GoTo Label99
        If _isUpdatingUi Then Return

        Dim chkCtl As CheckBox = CType(sender, CheckBox)
        ' The item index comes from the check box's Tag; a box without a Tag is ignored.
        If chkCtl.Tag Is Nothing Then Return

        SetItem(CInt(chkCtl.Tag), chkCtl.Checked)
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_ChkChanged  261001_110935")
    End Sub

    Friend Sub OnComboChanged(sender As Object, e As EventArgs)
        On Error GoTo Label99
        If _isUpdatingUi Then Return

        Dim cboCtl As ComboBox = CType(sender, ComboBox)
        ' SelectedIndex is -1 while the items are cleared, so only real selections are written;
        ' Tag supplies the option index 0 to 3 for SetOption.
        If cboCtl.SelectedIndex < 0 OrElse cboCtl.Tag Is Nothing Then Return

        SetOption(CInt(cboCtl.Tag), cboCtl.SelectedIndex)
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_CboChanged  261001_110936")
    End Sub

    Friend Sub OnControlMouseEnter(sender As Object, e As EventArgs)
        On Error GoTo Label99
        ShowControlTip(CType(sender, Control))
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_CtlMouseEnter  261001_110937")
    End Sub

    Friend Sub OnControlMouseLeave(sender As Object, e As EventArgs)
        On Error GoTo Label99
        Dim cboCtl As ComboBox = TryCast(sender, ComboBox)
        ' While a combo's list is open, the pointer leaves the combo itself, so the tip is kept.
        If cboCtl IsNot Nothing AndAlso cboCtl.DroppedDown Then Return
        ' The tip stays while the cursor is anywhere in the form's client area and is cleared only
        ' when the pointer leaves the form.
        If frmDmrTone.ClientRectangle.Contains(frmDmrTone.PointToClient(Cursor.Position)) Then Return

        ShowTip("")
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_CtlMouseLeave  261001_110938")
    End Sub

    Friend Sub OnComboDropClosed(sender As Object, e As EventArgs)
        On Error GoTo Label99
        ShowControlTip(CType(sender, Control))
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_CboDropClosed  261001_110939")
    End Sub

    Friend Sub SetPageVisible(bShow As Boolean)
        On Error GoTo Label99
        ' lblDmrTone_1000 是共享提示区，不随页面显示/隐藏
        For Each ctl As Control In frmDmrTone.Controls
            If ctl.Name <> "lblDmrTone_1000" Then
                ctl.Visible = bShow
            End If
        Next

        If Not bShow Then
            ShowTip("")
        End If
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_SetPageVisible  261001_110940")
    End Sub

    Friend Sub ResizeTip()
        On Error GoTo Label99
        If Not _isOperating Then Return
        ' Only a visible tip is resized, using the same width rule as ShowTip.
        If Not frmDmrTone.lblDmrTone_1000.Visible Then Return

        frmDmrTone.lblDmrTone_1000.Width = Math.Max(120, frmDmrTone.ClientSize.Width - 8 - frmDmrTone.lblDmrTone_1000.Left)
        Exit Sub
Label99:
        ShowErr("modDmrTone->DmrTone_ResizeOp  261001_110941")
    End Sub

    Friend Sub RefreshFromMirror()
        On Error GoTo Label99
        ' 镜像数据由外层统一加载，这里只同步当前界面
        If Not ModeGate.ExtFuncEnabled OrElse _toneStates Is Nothing Then Return
        LoadConfig()
        ' Without an active page the cache is refreshed, but no control is touched.
        If Not _isOperating Then Return
        ShowForm()
        Exit Sub

Label99:
        ShowErr("modDmrTone->DmrTone_RefreshFromMirror  261001_110942")
    End Sub

    Friend Function AlignCheckBoxColumn(iBoxCol As Integer) As Integer
        ' 将 Tone 页面 CheckBox 统一宽度并右对齐到固定列
        ' 以 cboDmrTone_0000 的设计位置 Left=219 为基准换算显示比例
        Dim i As Integer
        Dim intCount As Integer = 0
        On Error GoTo Label99
        ' ----- 计算当前显示比例 -----
        Dim intLeft As Integer = frmDmrTone.cboDmrTone_0000.Left
        Dim dblScale As Double = 1.0
        ' The current scale is the combo's actual Left divided by its design Left of 219: a Left
        ' of 438 gives 2.0, so column 228 becomes 456, and a Left of 8 or less keeps a scale of 1.
        If intLeft > 8 Then
            dblScale = intLeft / 219.0
        End If
        ' ----- 实际的 CheckBox 右边界位置 -----
        Dim intBoxCol As Integer = CInt(iBoxCol * dblScale)
        ' ----- 计算显示中的 CheckBox 控件的最大宽度值 -----
        Dim intBoxWidth As Integer = 0
        ' The width is the largest preferred width among shown boxes only, so hidden items do not
        ' widen the column.
        For i = 0 To _itemCount - 1
            Dim chkCtl As CheckBox
            chkCtl = GetCheckBox(i)
            If chkCtl Is Nothing Then Continue For
            Dim intCurrentWidth As Integer = chkCtl.PreferredSize.Width
            If intCurrentWidth > intBoxWidth Then intBoxWidth = intCurrentWidth
        Next
        If intBoxWidth < 8 Then intBoxWidth = 8  ' ----- 保证 CheckBox 有最小宽度 -----
        ' If the column is too close to the left edge, the width shrinks to keep an 8-pixel
        ' margin: with column 100 and a widest box of 120, the width becomes 92 and Left becomes
        ' 8.
        If intBoxCol - intBoxWidth < 8 Then
            intBoxWidth = Math.Max(8, intBoxCol - 8)
        End If
        ' ----- 更新每个 CheckBox 的宽度 -----
        For i = 0 To DMR_TONE_ITEM_ALL - 1
            Dim chkCtl As CheckBox
            chkCtl = GetCheckBox(i)
            If chkCtl Is Nothing Then Continue For
            ' After that shrink, this test skips only when the column itself is below 16, in which
            ' case no box is moved.
            If intBoxCol - intBoxWidth < 8 Then Continue For
            chkCtl.AutoSize = False
            chkCtl.TextAlign = ContentAlignment.MiddleLeft
            chkCtl.Width = intBoxWidth
            ' Each box is right-aligned to the column with Left = column - width, so all boxes end
            ' at the same x; hidden boxes are positioned too and counted in the result.
            chkCtl.Left = intBoxCol - intBoxWidth
            intCount += 1  ' ----- 统计更新的 CheckBox 数量 -----
        Next
        Return intCount  ' ----- 返回更新 Checkbox 数量 -----
Label99:
        ShowErr("modDmrTone->DmrTone_AlignChkBoxCol  261002_171000")
        Return intCount  ' ----- 返回更新 Checkbox 数量 -----
    End Function

End Module
