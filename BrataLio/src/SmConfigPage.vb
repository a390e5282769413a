' Maps a block of configuration bytes in RadioMemory.Buffer, starting at ConfigBaseOffset, onto
' the combo boxes and check boxes of frmDmrSmCfg. Initialize first runs PopulateControls, which
' sets captions, places the controls in two columns from ordering tables in RadioConfig, and fills
' the item lists. It then runs FetchConfig, which reads each byte, replaces out-of-range values,
' often writing the default back into the buffer, and selects the matching entry. FetchConfig
' checks values against the item counts PopulateControls built, so the order matters.
' OnFormActivated and RefreshFromMirror re-run only FetchConfig, and only after isInitialized is
' set. SetScramblerFrequency and ApplyRadioMode write back into the same buffer.
Option Compare Text
Option Strict Off
Option Explicit On
Module SmConfigPage

    ''' <summary>
    ''' Start of the configuration block inside RadioMemory.Buffer. Every access in FetchConfig,
    ''' ApplyRadioMode and SetScramblerFrequency is this value plus a small byte offset, from +0 up
    ''' to +249.
    ''' </summary>
    Friend ConfigBaseOffset As Integer = 540672                                    '起始地址
    ''' <summary>
    ''' Together with ConfigBaseOffset this bounds an inclusive span of 544767 - 540672 + 1 = 4096
    ''' bytes.
    ''' </summary>
    Friend ConfigLimitOffset As Integer = 544767                                   '结束地址

    ''' <summary>
    ''' Set only when Initialize reaches its success path, which needs PopulateControls to have
    ''' returned. OnFormActivated and RefreshFromMirror do nothing until it is True, so a refresh
    ''' never runs before the lists have been filled.
    ''' </summary>
    Dim isInitialized As Boolean = False
    ''' <summary>
    ''' Horizontal layout factor, where 0 or below means not yet measured. PopulateControls computes
    ''' it once from the position of cboDmrSmCfg_0. Because it is module level, later calls reuse
    ''' that first measurement instead of measuring the control again after layout may have moved
    ''' it.
    ''' </summary>
    Friend LayoutScale As Double = 0

    '------------------------------------------------
    '初始化
    '------------------------------------------------
    Public Function Initialize() As Boolean

        ' Any error raised here jumps to L0, including one that propagates out of
        ' PopulateControls, which has no handler of its own. L0 undoes the mask increment, logs,
        ' and returns False without setting isInitialized.
        On Error GoTo L0

        ' Increments the option mask for the whole load. FetchConfig increments and decrements it
        ' again inside, so the calls nest and must stay paired on every exit path.
        MultiMainModule.IncrementOptionMask()

        ' PopulateControls must come first. FetchConfig checks every stored index against the item
        ' counts PopulateControls creates, and the captions and layout have to exist before values
        ' are shown.
        PopulateControls()
        ' FetchConfig traps its own errors and returns False instead of raising. Initialize
        ' therefore still sets isInitialized even when loading the values stopped part way.
        FetchConfig()

        isInitialized = True

        MultiMainModule.DecrementOptionMask()
        Return True

L0:
        ' The error path also decrements, so one decrement matches the increment above whichever
        ' way the function leaves.
        MultiMainModule.DecrementOptionMask()
        AppLogger.LogError("modDmrSmCfg->DmrSmCfgInitOp  261001_091342")
        Return False
    End Function

    '------------------------------------------------
    '取得数据
    '------------------------------------------------
    Public Function FetchConfig() As Boolean
        ' Errors jump to L0, which resumes layout, decrements the mask and logs. Buffer
        ' corrections already written before the error stay in place.
        On Error GoTo L0

        ' SuspendLayout is paired with ResumeLayout(True) on both exits, so the form lays out once
        ' after the many selection changes below.
        MultiMainModule.IncrementOptionMask()
        frmDmrSmCfg.SuspendLayout()

        ' Holds only the two low bits of byte 249, so 0 to 3.
        Dim sIndex As Integer

        '灯光模式
        If RadioMemory.Buffer(ConfigBaseOffset + 23) >= frmDmrSmCfg.cboDmrSmCfg_0.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 23) = 4
        ' Each setting follows the same pattern. If the stored byte is not below the list's item
        ' count, the test just above overwrites it in the buffer with a default, so the corrected
        ' value is also what is kept. Only then is it used as SelectedIndex. Here the default 4
        ' picks the fifth of the six items PopulateControls adds: a leading text entry plus five
        ' steps.
        frmDmrSmCfg.cboDmrSmCfg_0.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 23)

        '广播报警发送电平
        If RadioMemory.Buffer(ConfigBaseOffset + 26) >= frmDmrSmCfg.cboDmrSmCfg_2.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 26) = 15
        ' Default 15 on a 251-item list. Index 0 is a text entry and index i shows i * 2, so the
        ' fallback displays 30.
        frmDmrSmCfg.cboDmrSmCfg_2.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 26)

        '加密类型
        If RadioMemory.Buffer(ConfigBaseOffset + 8) >= frmDmrSmCfg.cboDmrSmCfg_11.Items.Count Then
            ' The encryption type list comes from RadioConfig.ZoneNames or from seven fixed
            ' entries, so its length varies. The default 4 is used only when at least five items
            ' exist; otherwise the default is 0.
            If frmDmrSmCfg.cboDmrSmCfg_11.Items.Count > 4 Then
                RadioMemory.Buffer(ConfigBaseOffset + 8) = 4
            Else
                RadioMemory.Buffer(ConfigBaseOffset + 8) = 0
            End If
        End If
        frmDmrSmCfg.cboDmrSmCfg_11.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 8)

        '版本显示模式
        If RadioMemory.Buffer(ConfigBaseOffset + 25) >= frmDmrSmCfg.cboDmrSmCfg_12.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 25) = 4
        ' This list has 19 items: a leading Entries(1737), then 15 to 270 in steps of 15, each
        ' followed by Entries(1738). The fallback index 4 therefore shows 60.
        frmDmrSmCfg.cboDmrSmCfg_12.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 25)

        '开关机提示音
        If RadioMemory.Buffer(ConfigBaseOffset + 34) >= frmDmrSmCfg.cboDmrSmCfg_13.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 34) = 9
        ' The list length comes from RadioConfig.SelcallEndIndex, or defaults to 14 entries. The
        ' fallback 9 lies inside that default.
        frmDmrSmCfg.cboDmrSmCfg_13.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 34)

        '操作音
        If RadioMemory.Buffer(ConfigBaseOffset + 3) >= frmDmrSmCfg.cboDmrSmCfg_4.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 3) = 5
        ' Ten items labelled 0 to 9 with a suffix, so the stored byte equals the displayed level.
        ' An out-of-range byte becomes 5.
        frmDmrSmCfg.cboDmrSmCfg_4.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 3)

        '按下按键延迟时间
        Dim k As Integer
        ' Bytes 19 (high) and 20 (low) form a 16-bit big-endian value, scaled by 18466/65536 into
        ' the number shown. SetScramblerFrequency applies the inverse. Example: 3400 is stored as
        ' 12067 (bytes 47 and 35). Then 12067 * 18466 / 65536 = 3400.1, which CInt rounds back to
        ' 3400.
        k = CInt(((RadioMemory.Buffer(ConfigBaseOffset + 19) * 256) + RadioMemory.Buffer(ConfigBaseOffset + 20)) * 18466 / 65536)
        ' Values outside 300 to 4000, such as 0 from two zero bytes, display 3400. Unlike the list
        ' checks, this one leaves the buffer unchanged.
        If k < 300 Or k > 4000 Then
            k = 3400
        End If
        ' Set through Text rather than SelectedIndex because the value need not match one of the
        ' eight listed entries, 2700 to 3400. Option Strict Off lets the Integer go straight into
        ' the String property.
        frmDmrSmCfg.cboDmrSmCfg_5.Text = k

        '进入加密区域通道恢复
        If RadioMemory.Buffer(ConfigBaseOffset + 35) >= frmDmrSmCfg.cboDmrSmCfg_14.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 35) = 0
        ' Eleven items: index 0 is Entries(1759), and index i is i followed by Entries(1760).
        frmDmrSmCfg.cboDmrSmCfg_14.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 35)

        '切换加密区域恢复模式
        If RadioMemory.Buffer(ConfigBaseOffset + 24) >= frmDmrSmCfg.cboDmrSmCfg_15.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 24) = 1
        frmDmrSmCfg.cboDmrSmCfg_15.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 24)

        '语音级设置
        If RadioMemory.Buffer(ConfigBaseOffset + 6) >= frmDmrSmCfg.cboDmrSmCfg_16.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 6) = frmDmrSmCfg.cboDmrSmCfg_16.Items.Count \ 2
        ' The fallback is the middle index, Items.Count \ 2. With the ten default items it is 5;
        ' with an odd count such as 7 it is 3.
        frmDmrSmCfg.cboDmrSmCfg_16.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 6)

        '操作区加密按键功能
        If RadioConfig.ModelName = "True" Then
            If RadioMemory.Buffer(ConfigBaseOffset + 9) = 1 Then
                frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = 0
            Else
                frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = 1
                RadioMemory.Buffer(ConfigBaseOffset + 9) = 2
            End If
        Else
            ' In every other mode the byte is the index itself, defaulting to 1 when out of range.
            If RadioMemory.Buffer(ConfigBaseOffset + 9) >= frmDmrSmCfg.cboDmrSmCfg_17.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 9) = 1
            frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 9)
        End If

        '操作区加密按键功能
        If RadioConfig.ModelName = "True" Then
            ' Same mapping as the byte at offset 9, applied to offset 10 and cboDmrSmCfg_18.
            If RadioMemory.Buffer(ConfigBaseOffset + 10) = 1 Then
                frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = 0
            Else
                frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = 1
                RadioMemory.Buffer(ConfigBaseOffset + 10) = 2
            End If
        Else
            If RadioMemory.Buffer(ConfigBaseOffset + 10) >= frmDmrSmCfg.cboDmrSmCfg_18.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 10) = 1
            frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 10)
        End If

        '加密方式
        If RadioMemory.Buffer(ConfigBaseOffset + 31) >= frmDmrSmCfg.cboDmrSmCfg_19.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 31) = 0 '加密方式，0--线路加密，1--客户编码加密
        ' Nine items built from Entries(1770) onwards; the default is 0.
        frmDmrSmCfg.cboDmrSmCfg_19.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 31)

        '可以选择AF
        If RadioConfig.ZoneEndIndex > 0 And RadioConfig.ZoneStartIndex > 0 Then
            Dim bID As String
            Dim b As Integer
            ' The key is "AF" followed by DelayUtil.ToHexByte of bytes 169 and 170. The search
            ' below compares exactly six characters, so it can match only when this key is six
            ' characters long.
            bID = "AF" & DelayUtil.ToHexByte(RadioMemory.Buffer(ConfigBaseOffset + 169)) & DelayUtil.ToHexByte(RadioMemory.Buffer(ConfigBaseOffset + 170))
            b = 0
            ' b counts every item, including the skipped short ones, so it always equals the
            ' current item's index. When nothing matches, this branch leaves the selection of
            ' cboDmrSmCfg_53 as it was.
            For Each ob In frmDmrSmCfg.cboDmrSmCfg_53.Items
                ' Entries of six characters or fewer are skipped, and only the last six characters
                ' of longer entries are compared. Under Option Compare Text the comparison ignores
                ' case.
                If Len(ob.ToString) > 6 Then
                    If Mid(ob.ToString, Len(ob.ToString) + 1 - 6, 6) = bID Then
                        frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = b
                        Exit For
                    End If
                End If
                b = b + 1
            Next

            ' Byte 4 indexes the mode list. Out of range, it moves to the last item, or to 0 when
            ' the list is empty.
            If RadioMemory.Buffer(ConfigBaseOffset + 4) >= frmDmrSmCfg.cboDmrSmCfg_3.Items.Count Then '自有AF模式
                If frmDmrSmCfg.cboDmrSmCfg_3.Items.Count >= 1 Then
                    RadioMemory.Buffer(ConfigBaseOffset + 4) = frmDmrSmCfg.cboDmrSmCfg_3.Items.Count - 1
                Else
                    RadioMemory.Buffer(ConfigBaseOffset + 4) = 0
                End If
            End If
            frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 4)
        ElseIf RadioConfig.ModelCode = "LYCG003" Then '按AF输出
            Dim bID As String
            Dim b As Integer
            Dim bFind As Boolean

            bID = "AF" & DelayUtil.ToHexByte(RadioMemory.Buffer(ConfigBaseOffset + 169)) & DelayUtil.ToHexByte(RadioMemory.Buffer(ConfigBaseOffset + 170))
            b = 0
            bFind = False
            For Each ob In frmDmrSmCfg.cboDmrSmCfg_53.Items
                If Len(ob.ToString) > 6 Then
                    If Mid(ob.ToString, Len(ob.ToString) + 1 - 6, 6) = bID Then
                        frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = b
                        bFind = True
                        Exit For
                    End If
                End If
                b = b + 1
            Next

            ' No match resets both lists to their first item. A match asks
            ' ItemFinder.FindAfModeIndex for the mode index that belongs to the key.
            If bFind = False Then
                frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = 0
                frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = 0
            Else
                frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = ItemFinder.FindAfModeIndex(bID)
            End If
            ' The mode text, AF index and AF name are copied into NameCipher only after both
            ' selections are final, so they agree with what the form shows.
            NameCipher.AfModeText = frmDmrSmCfg.cboDmrSmCfg_3.Text
            NameCipher.AfIndex = frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex
            NameCipher.AfName = frmDmrSmCfg.cboDmrSmCfg_53.Text
        Else
            ' In the remaining case byte 4 is the mode index directly, defaulting to 1.
            If RadioMemory.Buffer(ConfigBaseOffset + 4) >= frmDmrSmCfg.cboDmrSmCfg_3.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 4) = 1
            frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 4)
        End If
        ' Recorded after every branch, including the last one, where cboDmrSmCfg_53 is not
        ' touched. These values hold whatever that list currently shows.
        NameCipher.SavedAfIndex = frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex
        NameCipher.SavedAfName = frmDmrSmCfg.cboDmrSmCfg_53.Text

        'Kill
        If RadioMemory.Buffer(ConfigBaseOffset + 29) >= frmDmrSmCfg.cboDmrSmCfg_6.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 29) = 1
        ' Eight items: Entries(1779), then Entries(1780) joined with 1 to 7. The default is 1.
        frmDmrSmCfg.cboDmrSmCfg_6.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 29)

        'Wake Up
        If RadioMemory.Buffer(ConfigBaseOffset + 27) >= frmDmrSmCfg.cboDmrSmCfg_9.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 27) = 1
        frmDmrSmCfg.cboDmrSmCfg_9.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 27)

        '呼叫状态提示音
        If RadioMemory.Buffer(ConfigBaseOffset + 50) >= frmDmrSmCfg.cboDmrSmCfg_20.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 50) = 0
        frmDmrSmCfg.cboDmrSmCfg_20.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 50)

        '呼叫等待时间
        If RadioMemory.Buffer(ConfigBaseOffset + 16) >= frmDmrSmCfg.cboDmrSmCfg_21.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 16) = 0
        frmDmrSmCfg.cboDmrSmCfg_21.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 16)

        '输出功率
        If RadioMemory.Buffer(ConfigBaseOffset + 106) >= frmDmrSmCfg.cboDmrSmCfg_31.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 106) = 0
        frmDmrSmCfg.cboDmrSmCfg_31.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 106)

        '屏幕对比度
        If RadioMemory.Buffer(ConfigBaseOffset + 18) >= frmDmrSmCfg.cboDmrSmCfg_32.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 18) = frmDmrSmCfg.cboDmrSmCfg_32.Items.Count - 1
        ' The contrast list runs from VolumeMinLevel to VolumeMaxLevel, so the byte is an index
        ' counted from the minimum, not the level itself. With a minimum of 2, byte 1 shows 3. Out
        ' of range moves it to the last item.
        frmDmrSmCfg.cboDmrSmCfg_32.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 18)

        '录音通道
        If RadioMemory.Buffer(ConfigBaseOffset + 149) >= frmDmrSmCfg.cboDmrSmCfg_34.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 149) = frmDmrSmCfg.cboDmrSmCfg_34.Items.Count - 1
        ' This setting and several that follow fall back to the last item rather than a fixed
        ' default. The recording-channel list has RadioConfig.SmsStartIndex items, or four.
        frmDmrSmCfg.cboDmrSmCfg_34.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 149)

        '呼叫属性提示
        If RadioMemory.Buffer(ConfigBaseOffset + 150) >= frmDmrSmCfg.cboDmrSmCfg_35.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 150) = frmDmrSmCfg.cboDmrSmCfg_35.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_35.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 150)

        '呼叫属性重复次数
        If RadioMemory.Buffer(ConfigBaseOffset + 151) >= frmDmrSmCfg.cboDmrSmCfg_36.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 151) = frmDmrSmCfg.cboDmrSmCfg_36.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_36.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 151)

        '信息提示重复次数
        If RadioMemory.Buffer(ConfigBaseOffset + 152) >= frmDmrSmCfg.cboDmrSmCfg_37.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 152) = frmDmrSmCfg.cboDmrSmCfg_37.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_37.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 152)

        '日期分隔符
        If RadioMemory.Buffer(ConfigBaseOffset + 160) >= frmDmrSmCfg.cboDmrSmCfg_38.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 160) = frmDmrSmCfg.cboDmrSmCfg_38.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_38.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 160)

        '液晶背光
        If RadioMemory.Buffer(ConfigBaseOffset + 7) >= frmDmrSmCfg.cboDmrSmCfg_39.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 7) = frmDmrSmCfg.cboDmrSmCfg_39.Items.Count - 1
        ' The list has two or three items depending on RadioConfig.HighPowerMode, so the fallback
        ' (the last item) shifts with that flag.
        frmDmrSmCfg.cboDmrSmCfg_39.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 7)

        '通话期间发射指示音
        If RadioMemory.Buffer(ConfigBaseOffset + 164) >= frmDmrSmCfg.cboDmrSmCfg_40.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 164) = frmDmrSmCfg.cboDmrSmCfg_40.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_40.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 164)

        '发射功率显示模式
        If RadioMemory.Buffer(ConfigBaseOffset + 219) >= frmDmrSmCfg.cboDmrSmCfg_51.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 219) = 0
        ' 61 items: Entries(1792), then 1 to 60. From 1 upward, byte n shows n.
        frmDmrSmCfg.cboDmrSmCfg_51.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 219)

        '耳机底噪控制
        If RadioMemory.Buffer(ConfigBaseOffset + 232) >= frmDmrSmCfg.cboDmrSmCfg_57.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 232) = 0
        frmDmrSmCfg.cboDmrSmCfg_57.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 232)

        '麦克底噪控制
        If RadioMemory.Buffer(ConfigBaseOffset + 231) >= frmDmrSmCfg.cboDmrSmCfg_58.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 231) = 3
        ' The fallback 3 is the fourth of the six fixed entries used when
        ' RadioConfig.SelcallStartIndex is 0.
        frmDmrSmCfg.cboDmrSmCfg_58.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 231)

        'M1信道状态 980
        ComboBoxDataLoader.LoadChannelList()
        ' mChCode is a list index rebuilt from bytes 96 to 98 rather than read from one byte, and
        ' it is not written back.
        Dim mChCode As Integer

        ' Bit 64 of byte 230 chooses the encoding. It is the same bit PopulateControls used to
        ' build the list with either 2048 four-digit or 200 three-digit entries. When set, bytes
        ' 96 (low) and 97 (high) form a little-endian number, so 1 and 2 give 1 + 2 * 256 = 515.
        If (RadioMemory.Buffer(ConfigBaseOffset + 230) And 64) <> 0 Then
            mChCode = RadioMemory.Buffer(ConfigBaseOffset + 96) + RadioMemory.Buffer(ConfigBaseOffset + 97) * 256
            If mChCode >= frmDmrSmCfg.cboDmrSmCfg_59.Items.Count Then
                mChCode = 0
            End If
        Else
            ' When the bit is clear, bytes 96, 97 and 98 act as decimal digits, so 1, 2 and 3 give
            ' 123. A result past the end of the list, such as 250 against 200 items, falls back to
            ' 0.
            mChCode = RadioMemory.Buffer(ConfigBaseOffset + 96) * 100 + RadioMemory.Buffer(ConfigBaseOffset + 97) * 10 + RadioMemory.Buffer(ConfigBaseOffset + 98)
            If mChCode >= frmDmrSmCfg.cboDmrSmCfg_59.Items.Count Then
                mChCode = 0
            End If
        End If

        frmDmrSmCfg.cboDmrSmCfg_59.SelectedIndex = mChCode

        '信道能量指示
        If RadioMemory.Buffer(ConfigBaseOffset + 90) >= frmDmrSmCfg.cboDmrSmCfg_60.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 90) = 0
        frmDmrSmCfg.cboDmrSmCfg_60.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 90)

        '开机口令
        If RadioMemory.Buffer(ConfigBaseOffset + 235) >= frmDmrSmCfg.cboDmrSmCfg_61.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 235) = 0
        frmDmrSmCfg.cboDmrSmCfg_61.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 235)

        '按键口令
        If RadioMemory.Buffer(ConfigBaseOffset + 236) >= frmDmrSmCfg.cboDmrSmCfg_62.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 236) = 0
        frmDmrSmCfg.cboDmrSmCfg_62.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 236)

        '口令安全模式
        If RadioMemory.Buffer(ConfigBaseOffset + 76) >= frmDmrSmCfg.cboDmrSmCfg_63.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 76) = 0
        frmDmrSmCfg.cboDmrSmCfg_63.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 76)

        '收音机/TV输出设置, 'AF提示音通道设置
        '0-基带；1--射频
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 64) <> 0 Then
            ' Bit 64 of byte 240 selects the second of the two entries of cboDmrSmCfg_64, and bit
            ' 128 does the same for cboDmrSmCfg_65. Both bits are only read here, never rewritten.
            frmDmrSmCfg.cboDmrSmCfg_64.SelectedIndex = 1
        Else
            frmDmrSmCfg.cboDmrSmCfg_64.SelectedIndex = 0
        End If
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 128) <> 0 Then
            frmDmrSmCfg.cboDmrSmCfg_65.SelectedIndex = 1
        Else
            frmDmrSmCfg.cboDmrSmCfg_65.SelectedIndex = 0
        End If

        '置M1信道号, '亮灯功能所在的位置
        If frmDmrSmCfg.cboDmrSmCfg_66.Items.Count > 0 Then '改信道序号
            ' Both lists have DelayUtil.ChannelCount items. When that count is 0 both are skipped
            ' entirely, so no index is set on an empty list.
            If RadioMemory.Buffer(ConfigBaseOffset + 11) >= frmDmrSmCfg.cboDmrSmCfg_66.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 11) = 0
            frmDmrSmCfg.cboDmrSmCfg_66.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 11)
        End If
        If frmDmrSmCfg.cboDmrSmCfg_67.Items.Count > 0 Then '改亮灯功能
            If RadioMemory.Buffer(ConfigBaseOffset + 12) >= frmDmrSmCfg.cboDmrSmCfg_67.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 12) = 0
            frmDmrSmCfg.cboDmrSmCfg_67.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 12)
        End If

        'M2信道最底2位为状态, 最低位:0-无信息; 1-空闲监视; CDT共享: 0-接收机制话权; 1--发射机用户权限
        '信道能量指示器; 0--去掉能量提示音; 1--加上能量指示音
        sIndex = RadioMemory.Buffer(ConfigBaseOffset + 249) And 3
        ' Only the two low bits are checked. Example: byte 167 (binary 10100111) gives 3. Against
        ' the three items of cboDmrSmCfg_68 that becomes 0, and the byte is rewritten as 164,
        ' keeping its upper six bits.
        If sIndex >= frmDmrSmCfg.cboDmrSmCfg_68.Items.Count Then sIndex = 0
        RadioMemory.Buffer(ConfigBaseOffset + 249) = RadioMemory.Buffer(ConfigBaseOffset + 249) And &HFC       '11 111100 清低2位
        RadioMemory.Buffer(ConfigBaseOffset + 249) = RadioMemory.Buffer(ConfigBaseOffset + 249) Or sIndex
        frmDmrSmCfg.cboDmrSmCfg_68.SelectedIndex = sIndex

        '信道能量指示条刷新时间
        If RadioMemory.Buffer(ConfigBaseOffset + 147) >= frmDmrSmCfg.cboDmrSmCfg_69.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 147) = 0
        frmDmrSmCfg.cboDmrSmCfg_69.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 147)

        '侧按钮1
        If RadioMemory.Buffer(ConfigBaseOffset + 165) >= frmDmrSmCfg.cboDmrSmCfg_41.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 165) = frmDmrSmCfg.cboDmrSmCfg_41.Items.Count - 1
        ' 256 items showing 1 to 256, so the list shows the stored byte plus one.
        frmDmrSmCfg.cboDmrSmCfg_41.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 165)

        '侧按钮2
        If RadioMemory.Buffer(ConfigBaseOffset + 190) >= frmDmrSmCfg.cboDmrSmCfg_42.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 190) = frmDmrSmCfg.cboDmrSmCfg_42.Items.Count - 1
        ' 64 items showing 0 to 63, so here the shown value equals the byte.
        frmDmrSmCfg.cboDmrSmCfg_42.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 190)

        '有无信息显示
        If RadioMemory.Buffer(ConfigBaseOffset + 183) >= frmDmrSmCfg.cboDmrSmCfg_43.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 183) = frmDmrSmCfg.cboDmrSmCfg_43.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_43.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 183)

        '功能选择预设
        If RadioMemory.Buffer(ConfigBaseOffset + 185) >= frmDmrSmCfg.cboDmrSmCfg_44.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 185) = frmDmrSmCfg.cboDmrSmCfg_44.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_44.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 185)

        '一键静音功能
        If RadioMemory.Buffer(ConfigBaseOffset + 186) >= frmDmrSmCfg.cboDmrSmCfg_45.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 186) = frmDmrSmCfg.cboDmrSmCfg_45.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_45.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 186)

        '密码键
        If RadioMemory.Buffer(ConfigBaseOffset + 187) >= frmDmrSmCfg.cboDmrSmCfg_46.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 187) = frmDmrSmCfg.cboDmrSmCfg_46.Items.Count - 1
        frmDmrSmCfg.cboDmrSmCfg_46.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 187)

        '缩放模式
        If RadioMemory.Buffer(ConfigBaseOffset + 175) >= frmDmrSmCfg.cboDmrSmCfg_47.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 175) = 0
        frmDmrSmCfg.cboDmrSmCfg_47.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 175)

        'MP3播放模式
        If RadioMemory.Buffer(ConfigBaseOffset + 191) >= frmDmrSmCfg.cboDmrSmCfg_48.Items.Count Then
            If frmDmrSmCfg.cboDmrSmCfg_48.Items.Count >= 1 Then
                RadioMemory.Buffer(ConfigBaseOffset + 191) = frmDmrSmCfg.cboDmrSmCfg_48.Items.Count - 1
            Else
                RadioMemory.Buffer(ConfigBaseOffset + 191) = 0
            End If
        End If
        ' The list has RadioConfig.GpsIntervalSeconds + 1 items. Out of range moves to the last
        ' item, or to 0 when the list is empty.
        frmDmrSmCfg.cboDmrSmCfg_48.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 191)

        '语言切换
        If RadioMemory.Buffer(ConfigBaseOffset + 35) >= frmDmrSmCfg.cboDmrSmCfg_54.Items.Count Then
            ' Unlike most settings here, an out-of-range byte only selects index 0; the buffer
            ' keeps its value.
            frmDmrSmCfg.cboDmrSmCfg_54.SelectedIndex = 0
        Else
            frmDmrSmCfg.cboDmrSmCfg_54.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 35)
        End If

        '音量范围设置
        If RadioMemory.Buffer(ConfigBaseOffset + 225) >= frmDmrSmCfg.cboDmrSmCfg_55.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 225) = 0
        ' The speaker and mic gain lists start at SpkGainMin and MicGainMin. As with contrast, the
        ' byte is an offset from that minimum, not the gain itself.
        frmDmrSmCfg.cboDmrSmCfg_55.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 225)

        'MIC增益设置
        If RadioMemory.Buffer(ConfigBaseOffset + 226) >= frmDmrSmCfg.cboDmrSmCfg_56.Items.Count Then RadioMemory.Buffer(ConfigBaseOffset + 226) = 0
        frmDmrSmCfg.cboDmrSmCfg_56.SelectedIndex = RadioMemory.Buffer(ConfigBaseOffset + 226)


        Dim chID As Integer
        ' This group works at RadioConfig.DisplayColumnCount instead of ConfigBaseOffset. Byte +4
        ' is cleared on every load, before the checks below.
        RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 4) = 0            '显示用，不存盘（原CRC）

        ' The position is rejected when byte +2 exceeds 120, byte +3 is nonzero, or bytes +1 and
        ' +2 are both zero. All four bytes are then zeroed and both lists select their first item.
        If RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 2) > 120 Or RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 3) > 0 Or _
           (RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 1) = 0 And RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 2) = 0) Then
            '第二和第三个字节(从第一个字节算起)大于120(信道 120), 或第三个字节(从第一个字节算起)大于0
            '或第1到2个字节同时为0，置0

            RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 0) = 0
            RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 1) = 0
            RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 2) = 0
            RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 3) = 0
            frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = 0
            frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = 0
        Else
            ' Bytes +1, +2 and +3 form a little-endian number. Byte +3 is always 0 on this path,
            ' because a nonzero value was rejected above.
            chID = RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 1) + RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 2) * 256 + (RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 3) * 256 * 256)
            Dim frmID As Integer, recID As Integer
            ' The number splits into groups of 72 for cboDmrSmCfg_52 and steps of 3 within a group
            ' for cboSmConfig_Rent_0. Example: bytes 100 and 1 give 356, so frmID = 356 \ 72 = 4
            ' and recID = (356 - 288) \ 3 = 22.
            frmID = chID \ 72
            recID = (chID - (frmID * 72)) \ 3
            ' A group past the end of the list is cleared the same way as a rejected position.
            If frmID >= frmDmrSmCfg.cboDmrSmCfg_52.Items.Count Then
                RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 0) = 0
                RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 1) = 0
                RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 2) = 0
                RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 3) = 0
                frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = 0
                frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = 0
            Else
                ' A valid decode sets byte +0 to 90. Every rejected path leaves it 0.
                RadioMemory.Buffer(RadioConfig.DisplayColumnCount + 0) = 90
                frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = frmID
                frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = recID
            End If
        End If

        '背光显示时间
        k = RadioMemory.Buffer(ConfigBaseOffset + 199) * 256 + RadioMemory.Buffer(ConfigBaseOffset + 200)
        ' Bytes 199 (high) and 200 (low) form a big-endian number. Zero, or anything above 49999,
        ' is replaced by 21888 and stored back as 85 and 128, since 85 * 256 + 128 = 21888.
        If k = 0 Or k > 49999 Then
            k = 21888
            RadioMemory.Buffer(ConfigBaseOffset + 199) = k \ 256 And &HFF
            RadioMemory.Buffer(ConfigBaseOffset + 200) = k Mod 256 And &HFF
        End If
        ' Shown through Text, like the key delay, because the value is not tied to a list entry.
        frmDmrSmCfg.cboDmrSmCfg_49.Text = k

        '发射指示闪烁显示模式
        If RadioMemory.Buffer(ConfigBaseOffset + 21) Then
            ' From here on, bytes act as flags. With Option Strict Off, a byte used as an If
            ' condition is true for any nonzero value, so 1 and 255 both check the box. These
            ' bytes are not rewritten.
            frmDmrSmCfg.chkDmrSmCfg_20.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_20.Checked = False
        End If

        '接收信息指示
        If RadioMemory.Buffer(ConfigBaseOffset + 14) Then
            frmDmrSmCfg.chkDmrSmCfg_21.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_21.Checked = False
        End If

        '控制信息背景提示
        If RadioMemory.Buffer(ConfigBaseOffset + 13) Then
            frmDmrSmCfg.chkDmrSmCfg_22.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_22.Checked = False
        End If

        '扬声器
        If RadioMemory.Buffer(ConfigBaseOffset + 1) Then
            frmDmrSmCfg.chkDmrSmCfg_23.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_23.Checked = False
        End If

        '电源欠压报警
        If RadioMemory.Buffer(ConfigBaseOffset + 30) Then
            frmDmrSmCfg.chkDmrSmCfg_18.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_18.Checked = False
        End If

        '数据加密模式
        If RadioMemory.Buffer(ConfigBaseOffset + 15) Then
            frmDmrSmCfg.chkDmrSmCfg_24.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_24.Checked = False
        End If

        '查询对方GPS位置
        If RadioMemory.Buffer(ConfigBaseOffset + 32) Then
            frmDmrSmCfg.chkDmrSmCfg_25.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_25.Checked = False
        End If

        'FUNC1 开关
        If RadioMemory.Buffer(ConfigBaseOffset + 0) Then
            frmDmrSmCfg.chkDmrSmCfg_26.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_26.Checked = False
        End If

        '启用\停用PTT键
        If RadioMemory.Buffer(ConfigBaseOffset + 110) Then
            frmDmrSmCfg.chkDmrSmCfg_27.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_27.Checked = False
        End If

        '接受CTCS-CDT以外信令
        If RadioMemory.Buffer(ConfigBaseOffset + 111) Then
            frmDmrSmCfg.chkDmrSmCfg_29.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_29.Checked = False
        End If

        'GPS状态指示
        If RadioMemory.Buffer(ConfigBaseOffset + 22) Then
            frmDmrSmCfg.chkDmrSmCfg_30.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_30.Checked = False
        End If

        '发射器工作指示
        If RadioMemory.Buffer(ConfigBaseOffset + 2) Then frmDmrSmCfg.chkDmrSmCfg_31.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_31.Checked = False

        '隐藏固定信道
        If RadioMemory.Buffer(ConfigBaseOffset + 148) Then frmDmrSmCfg.chkDmrSmCfg_32.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_32.Checked = False
        '信道能量指示条
        If RadioMemory.Buffer(ConfigBaseOffset + 153) Then frmDmrSmCfg.chkDmrSmCfg_33.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_33.Checked = False

        'RSSI语音提示
        If RadioMemory.Buffer(ConfigBaseOffset + 155) Then frmDmrSmCfg.chkDmrSmCfg_34.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_34.Checked = False

        '增益，显示反向
        If RadioMemory.Buffer(ConfigBaseOffset + 5) Then frmDmrSmCfg.chkDmrSmCfg_35.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_35.Checked = False

        'IO信道方向，显示反向
        If RadioMemory.Buffer(ConfigBaseOffset + 161) Then frmDmrSmCfg.chkDmrSmCfg_36.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_36.Checked = False

        'IO信道由桩干到频点,显示反向
        If RadioMemory.Buffer(ConfigBaseOffset + 163) Then frmDmrSmCfg.chkDmrSmCfg_37.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_37.Checked = False

        '紧急模式
        If RadioMemory.Buffer(ConfigBaseOffset + 179) Then frmDmrSmCfg.chkDmrSmCfg_38.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_38.Checked = False

        'icom译码
        If RadioMemory.Buffer(ConfigBaseOffset + 201) = 1 Then
            ' This flag alone requires exactly 1. Any other value, including 2, unchecks the box
            ' and is rewritten as 0 in the buffer.
            frmDmrSmCfg.chkDmrSmCfg_47.Checked = True
        Else
            RadioMemory.Buffer(ConfigBaseOffset + 201) = 0
            frmDmrSmCfg.chkDmrSmCfg_47.Checked = False
        End If

        '操作区加密区
        If RadioMemory.Buffer(ConfigBaseOffset + 76) Then frmDmrSmCfg.chkDmrSmCfg_39.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_39.Checked = False

        '操作区不能加区
        If RadioMemory.Buffer(ConfigBaseOffset + 77) Then frmDmrSmCfg.chkDmrSmCfg_40.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_40.Checked = False

        '空中唤醒选择
        If RadioMemory.Buffer(ConfigBaseOffset + 51) Then frmDmrSmCfg.chkDmrSmCfg_41.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_41.Checked = False

        'FM MR板
        If RadioMemory.Buffer(ConfigBaseOffset + 158) Then frmDmrSmCfg.chkDmrSmCfg_42.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_42.Checked = False

        'VFO输出到th9800
        If RadioMemory.Buffer(ConfigBaseOffset + 192) Then frmDmrSmCfg.chkDmrSmCfg_43.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_43.Checked = False

        '真实电池电量显示
        If RadioMemory.Buffer(ConfigBaseOffset + 193) Then frmDmrSmCfg.chkDmrSmCfg_44.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_44.Checked = False

        '功能键执行开关
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 1 Then frmDmrSmCfg.chkDmrSmCfg_45.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_45.Checked = False
        ' Byte 198 is a bit field. Bit values 1, 2, 4, 8, 16, 32, 64 and 128 drive chkDmrSmCfg_45,
        ' 46, 48, 49, 50, 51, 52 and 53 in that order, so 0x05 checks only 45 and 48.
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 2 Then frmDmrSmCfg.chkDmrSmCfg_46.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_46.Checked = False
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 4 Then frmDmrSmCfg.chkDmrSmCfg_48.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_48.Checked = False
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 8 Then
            '升级标记
            frmDmrSmCfg.chkDmrSmCfg_49.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_49.Checked = False
        End If
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 16 Then frmDmrSmCfg.chkDmrSmCfg_50.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_50.Checked = False
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 32 Then frmDmrSmCfg.chkDmrSmCfg_51.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_51.Checked = False
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 64 Then frmDmrSmCfg.chkDmrSmCfg_52.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_52.Checked = False
        If RadioMemory.Buffer(ConfigBaseOffset + 198) And 128 Then frmDmrSmCfg.chkDmrSmCfg_53.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_53.Checked = False

        '双收
        If RadioMemory.Buffer(ConfigBaseOffset + 230) And 2 Then frmDmrSmCfg.chkDmrSmCfg_54.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_54.Checked = False
        '双守
        If RadioMemory.Buffer(ConfigBaseOffset + 230) And 4 Then frmDmrSmCfg.chkDmrSmCfg_55.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_55.Checked = False
        'cdt单收
        If (RadioMemory.Buffer(ConfigBaseOffset + 230) And 24) = 8 Then frmDmrSmCfg.chkDmrSmCfg_56.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_56.Checked = False

        '主信道警示
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 1) = 1 Then frmDmrSmCfg.chkDmrSmCfg_57.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_57.Checked = False
        '备信道警示
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 2) = 2 Then frmDmrSmCfg.chkDmrSmCfg_58.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_58.Checked = False

        'M1-->M2复制到M1
        If (RadioMemory.Buffer(ConfigBaseOffset + 230) And 128) = 128 Then frmDmrSmCfg.chkDmrSmCfg_59.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_59.Checked = False
        '开机显示建国界面
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 4) = 4 Then frmDmrSmCfg.chkDmrSmCfg_60.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_60.Checked = False
        '开机显示说明界面
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 8) = 8 Then frmDmrSmCfg.chkDmrSmCfg_61.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_61.Checked = False
        '扬声器保持常开
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 16) = 16 Then frmDmrSmCfg.chkDmrSmCfg_62.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_62.Checked = False
        '显示桩干信道
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 32) = 32 Then frmDmrSmCfg.chkDmrSmCfg_63.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_63.Checked = False
        '能量条震动
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 64) = 64 Then frmDmrSmCfg.chkDmrSmCfg_64.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_64.Checked = False
        '侧键单击
        If (RadioMemory.Buffer(ConfigBaseOffset + 238) And 128) = 128 Then frmDmrSmCfg.chkDmrSmCfg_65.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_65.Checked = False

        '取值和设置FM语音输出通道
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 1) = 1 Then frmDmrSmCfg.chkDmrSmCfg_69.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_69.Checked = False


        'FM AF 语音提示音语音择通道设置
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 2) = 2 Then frmDmrSmCfg.chkDmrSmCfg_66.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_66.Checked = False

        'FM 通道呼叫属性提示
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 4) = 4 Then frmDmrSmCfg.chkDmrSmCfg_70.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_70.Checked = False

        'FM 亮灯
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 16) = 16 Then frmDmrSmCfg.chkDmrSmCfg_67.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_67.Checked = False

        'FM 开机
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 32) = 32 Then frmDmrSmCfg.chkDmrSmCfg_68.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_68.Checked = False

        'FM 单呼
        If (RadioMemory.Buffer(ConfigBaseOffset + 242) And 128) = 128 Then frmDmrSmCfg.chkDmrSmCfg_71.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_71.Checked = False

        'FM 语音加密
        If (RadioMemory.Buffer(ConfigBaseOffset + 242) And 4) = 4 Then frmDmrSmCfg.chkDmrSmCfg_72.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_72.Checked = False

        'FM 频率显示 change
        If (RadioMemory.Buffer(ConfigBaseOffset + 242) And 8) = 8 Then frmDmrSmCfg.chkDmrSmCfg_73.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_73.Checked = False

        'FM 监听
        If (RadioMemory.Buffer(ConfigBaseOffset + 242) And 16) = 16 Then frmDmrSmCfg.chkDmrSmCfg_74.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_74.Checked = False

        'FM 按键音
        If (RadioMemory.Buffer(ConfigBaseOffset + 242) And 32) = 32 Then frmDmrSmCfg.chkDmrSmCfg_75.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_75.Checked = False

        'FM AF 语音提示音设置开关
        If (RadioMemory.Buffer(ConfigBaseOffset + 240) And 8) = 8 Then frmDmrSmCfg.chkDmrSmCfg_76.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_76.Checked = False


        '严峰
        If RadioMemory.Buffer(ConfigBaseOffset + 28) Then frmDmrSmCfg.chkDmrSmCfg_9.Checked = True Else frmDmrSmCfg.chkDmrSmCfg_9.Checked = False

        ' The single-line tests above read bytes 230, 238, 240 and 242 as bit fields. A test like
        ' (x And 24) = 8 needs bit 8 set and bit 16 clear, so byte 0x18 leaves chkDmrSmCfg_56
        ' unchecked. After all selections, layout resumes and the mask is decremented.
        frmDmrSmCfg.ResumeLayout(True)
        MultiMainModule.DecrementOptionMask()
        Return True

L0:
        ' The error path repeats the success cleanup, so layout resumes and the mask is
        ' decremented even after a failure.
        frmDmrSmCfg.ResumeLayout(True)
        MultiMainModule.DecrementOptionMask()
        AppLogger.LogError("modDmrSmCfg->DmrSmCfgFetchConfig  261001_091343")
        Return False

    End Function

    ''' <summary>
    ''' Returns the width a label needs for its current text; the layout uses it to right-align the
    ''' label against its combo box. PreferredSize follows the text, so captions must be set before
    ''' layout.
    ''' </summary>
    Private Function GetLabelWidth(lb As Label) As Integer
        On Error GoTo L0

        ' Nothing yields 0, so the caller's subtraction still works.
        If lb Is Nothing Then Return 0
        Dim sw As Integer = lb.PreferredSize.Width                            '灵活
        ' A non-positive preferred width falls back to the label's current size.
        If sw <= 0 Then sw = lb.Size.Width

        Return sw

L0:
        ' If reading PreferredSize raises, the current width is used instead.
        Return lb.Size.Width
    End Function

    ''' <summary>
    ''' Builds the form in a fixed order: captions, then placement, then list contents. Captions
    ''' come before placement because GetLabelWidth measures label text. There is no error handler
    ''' here, so a failure propagates to the caller's handler. The function returns True when it
    ''' reaches the end.
    ''' </summary>
    Public Function PopulateControls() As Boolean
        Dim i As Integer, j As Integer
        Dim C1X(3) As Integer

        '锁定控件后更新
        frmDmrSmCfg.SuspendLayout()
        ' BeginUpdate is applied to combo boxes on the form and one container level below; deeper
        ' nesting is not reached. The loop near the end ends the update on exactly the same set.
        For Each C As Control In frmDmrSmCfg.Controls
            If TypeOf C Is ComboBox Then CType(C, ComboBox).BeginUpdate()
            If C.HasChildren Then
                For Each cIn As Control In C.Controls
                    If TypeOf cIn Is ComboBox Then CType(cIn, ComboBox).BeginUpdate()
                Next
            End If
        Next

        ' Layout order for up to 128 combo slots. Entry i holds the number of the combo and label
        ' to place at position i, and 4095 marks an empty slot. Slots stay empty unless
        ' RadioConfig supplies an order below.
        Dim bComboBoxOrder() As Integer = {
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095
        }
        ' Same scheme for check boxes, although the placement loop reads only the first 64
        ' entries.
        Dim bCheckBoxOrder() As Integer = {
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
            4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095
        }
        ' These arrays are indexed by control number. An order value j picks lblDmrSmCfg_j with
        ' cboDmrSmCfg_j (0 to 69), or chkDmrSmCfg_j (0 to 76).
        Dim bLabelIndex() As Label = {frmDmrSmCfg.lblDmrSmCfg_0, frmDmrSmCfg.lblDmrSmCfg_1, frmDmrSmCfg.lblDmrSmCfg_2, frmDmrSmCfg.lblDmrSmCfg_3, frmDmrSmCfg.lblDmrSmCfg_4, frmDmrSmCfg.lblDmrSmCfg_5, frmDmrSmCfg.lblDmrSmCfg_6, frmDmrSmCfg.lblDmrSmCfg_7, frmDmrSmCfg.lblDmrSmCfg_8, frmDmrSmCfg.lblDmrSmCfg_9, frmDmrSmCfg.lblDmrSmCfg_10, frmDmrSmCfg.lblDmrSmCfg_11, frmDmrSmCfg.lblDmrSmCfg_12, frmDmrSmCfg.lblDmrSmCfg_13, frmDmrSmCfg.lblDmrSmCfg_14, frmDmrSmCfg.lblDmrSmCfg_15, frmDmrSmCfg.lblDmrSmCfg_16, frmDmrSmCfg.lblDmrSmCfg_17, frmDmrSmCfg.lblDmrSmCfg_18, frmDmrSmCfg.lblDmrSmCfg_19, frmDmrSmCfg.lblDmrSmCfg_20, frmDmrSmCfg.lblDmrSmCfg_21, frmDmrSmCfg.lblDmrSmCfg_22, frmDmrSmCfg.lblDmrSmCfg_23, frmDmrSmCfg.lblDmrSmCfg_24, frmDmrSmCfg.lblDmrSmCfg_25, frmDmrSmCfg.lblDmrSmCfg_26, frmDmrSmCfg.lblDmrSmCfg_27, frmDmrSmCfg.lblDmrSmCfg_28, frmDmrSmCfg.lblDmrSmCfg_29, frmDmrSmCfg.lblDmrSmCfg_30, frmDmrSmCfg.lblDmrSmCfg_31, frmDmrSmCfg.lblDmrSmCfg_32, frmDmrSmCfg.lblDmrSmCfg_33, frmDmrSmCfg.lblDmrSmCfg_34, frmDmrSmCfg.lblDmrSmCfg_35, frmDmrSmCfg.lblDmrSmCfg_36, frmDmrSmCfg.lblDmrSmCfg_37, frmDmrSmCfg.lblDmrSmCfg_38, frmDmrSmCfg.lblDmrSmCfg_39, frmDmrSmCfg.lblDmrSmCfg_40, frmDmrSmCfg.lblDmrSmCfg_41, frmDmrSmCfg.lblDmrSmCfg_42, frmDmrSmCfg.lblDmrSmCfg_43, frmDmrSmCfg.lblDmrSmCfg_44, frmDmrSmCfg.lblDmrSmCfg_45, frmDmrSmCfg.lblDmrSmCfg_46, frmDmrSmCfg.lblDmrSmCfg_47, frmDmrSmCfg.lblDmrSmCfg_48, frmDmrSmCfg.lblDmrSmCfg_49, frmDmrSmCfg.lblDmrSmCfg_50, frmDmrSmCfg.lblDmrSmCfg_51, frmDmrSmCfg.lblDmrSmCfg_52, frmDmrSmCfg.lblDmrSmCfg_53, frmDmrSmCfg.lblDmrSmCfg_54, frmDmrSmCfg.lblDmrSmCfg_55, frmDmrSmCfg.lblDmrSmCfg_56, frmDmrSmCfg.lblDmrSmCfg_57, frmDmrSmCfg.lblDmrSmCfg_58, frmDmrSmCfg.lblDmrSmCfg_59, frmDmrSmCfg.lblDmrSmCfg_60, frmDmrSmCfg.lblDmrSmCfg_61, frmDmrSmCfg.lblDmrSmCfg_62, frmDmrSmCfg.lblDmrSmCfg_63, frmDmrSmCfg.lblDmrSmCfg_64, frmDmrSmCfg.lblDmrSmCfg_65, frmDmrSmCfg.lblDmrSmCfg_66, frmDmrSmCfg.lblDmrSmCfg_67, frmDmrSmCfg.lblDmrSmCfg_68, frmDmrSmCfg.lblDmrSmCfg_69}
        Dim bComboBoxIndex() As ComboBox = {frmDmrSmCfg.cboDmrSmCfg_0, frmDmrSmCfg.cboDmrSmCfg_1, frmDmrSmCfg.cboDmrSmCfg_2, frmDmrSmCfg.cboDmrSmCfg_3, frmDmrSmCfg.cboDmrSmCfg_4, frmDmrSmCfg.cboDmrSmCfg_5, frmDmrSmCfg.cboDmrSmCfg_6, frmDmrSmCfg.cboDmrSmCfg_7, frmDmrSmCfg.cboDmrSmCfg_8, frmDmrSmCfg.cboDmrSmCfg_9, frmDmrSmCfg.cboDmrSmCfg_10, frmDmrSmCfg.cboDmrSmCfg_11, frmDmrSmCfg.cboDmrSmCfg_12, frmDmrSmCfg.cboDmrSmCfg_13, frmDmrSmCfg.cboDmrSmCfg_14, frmDmrSmCfg.cboDmrSmCfg_15, frmDmrSmCfg.cboDmrSmCfg_16, frmDmrSmCfg.cboDmrSmCfg_17, frmDmrSmCfg.cboDmrSmCfg_18, frmDmrSmCfg.cboDmrSmCfg_19, frmDmrSmCfg.cboDmrSmCfg_20, frmDmrSmCfg.cboDmrSmCfg_21, frmDmrSmCfg.cboDmrSmCfg_22, frmDmrSmCfg.cboDmrSmCfg_23, frmDmrSmCfg.cboDmrSmCfg_24, frmDmrSmCfg.cboDmrSmCfg_25, frmDmrSmCfg.cboDmrSmCfg_26, frmDmrSmCfg.cboDmrSmCfg_27, frmDmrSmCfg.cboDmrSmCfg_28, frmDmrSmCfg.cboDmrSmCfg_29, frmDmrSmCfg.cboDmrSmCfg_30, frmDmrSmCfg.cboDmrSmCfg_31, frmDmrSmCfg.cboDmrSmCfg_32, frmDmrSmCfg.cboDmrSmCfg_33, frmDmrSmCfg.cboDmrSmCfg_34, frmDmrSmCfg.cboDmrSmCfg_35, frmDmrSmCfg.cboDmrSmCfg_36, frmDmrSmCfg.cboDmrSmCfg_37, frmDmrSmCfg.cboDmrSmCfg_38, frmDmrSmCfg.cboDmrSmCfg_39, frmDmrSmCfg.cboDmrSmCfg_40, frmDmrSmCfg.cboDmrSmCfg_41, frmDmrSmCfg.cboDmrSmCfg_42, frmDmrSmCfg.cboDmrSmCfg_43, frmDmrSmCfg.cboDmrSmCfg_44, frmDmrSmCfg.cboDmrSmCfg_45, frmDmrSmCfg.cboDmrSmCfg_46, frmDmrSmCfg.cboDmrSmCfg_47, frmDmrSmCfg.cboDmrSmCfg_48, frmDmrSmCfg.cboDmrSmCfg_49, frmDmrSmCfg.cboDmrSmCfg_50, frmDmrSmCfg.cboDmrSmCfg_51, frmDmrSmCfg.cboDmrSmCfg_52, frmDmrSmCfg.cboDmrSmCfg_53, frmDmrSmCfg.cboDmrSmCfg_54, frmDmrSmCfg.cboDmrSmCfg_55, frmDmrSmCfg.cboDmrSmCfg_56, frmDmrSmCfg.cboDmrSmCfg_57, frmDmrSmCfg.cboDmrSmCfg_58, frmDmrSmCfg.cboDmrSmCfg_59, frmDmrSmCfg.cboDmrSmCfg_60, frmDmrSmCfg.cboDmrSmCfg_61, frmDmrSmCfg.cboDmrSmCfg_62, frmDmrSmCfg.cboDmrSmCfg_63, frmDmrSmCfg.cboDmrSmCfg_64, frmDmrSmCfg.cboDmrSmCfg_65, frmDmrSmCfg.cboDmrSmCfg_66, frmDmrSmCfg.cboDmrSmCfg_67, frmDmrSmCfg.cboDmrSmCfg_68, frmDmrSmCfg.cboDmrSmCfg_69}
        Dim bCheckBox() As CheckBox = {frmDmrSmCfg.chkDmrSmCfg_0, frmDmrSmCfg.chkDmrSmCfg_1, frmDmrSmCfg.chkDmrSmCfg_2, frmDmrSmCfg.chkDmrSmCfg_3, frmDmrSmCfg.chkDmrSmCfg_4, frmDmrSmCfg.chkDmrSmCfg_5, frmDmrSmCfg.chkDmrSmCfg_6, frmDmrSmCfg.chkDmrSmCfg_7, frmDmrSmCfg.chkDmrSmCfg_8, frmDmrSmCfg.chkDmrSmCfg_9, frmDmrSmCfg.chkDmrSmCfg_10, frmDmrSmCfg.chkDmrSmCfg_11, frmDmrSmCfg.chkDmrSmCfg_12, frmDmrSmCfg.chkDmrSmCfg_13, frmDmrSmCfg.chkDmrSmCfg_14, frmDmrSmCfg.chkDmrSmCfg_15, frmDmrSmCfg.chkDmrSmCfg_16, frmDmrSmCfg.chkDmrSmCfg_17, frmDmrSmCfg.chkDmrSmCfg_18, frmDmrSmCfg.chkDmrSmCfg_19, frmDmrSmCfg.chkDmrSmCfg_20, frmDmrSmCfg.chkDmrSmCfg_21, frmDmrSmCfg.chkDmrSmCfg_22, frmDmrSmCfg.chkDmrSmCfg_23, frmDmrSmCfg.chkDmrSmCfg_24, frmDmrSmCfg.chkDmrSmCfg_25, frmDmrSmCfg.chkDmrSmCfg_26, frmDmrSmCfg.chkDmrSmCfg_27, frmDmrSmCfg.chkDmrSmCfg_28, frmDmrSmCfg.chkDmrSmCfg_29, frmDmrSmCfg.chkDmrSmCfg_30, frmDmrSmCfg.chkDmrSmCfg_31, frmDmrSmCfg.chkDmrSmCfg_32, frmDmrSmCfg.chkDmrSmCfg_33, frmDmrSmCfg.chkDmrSmCfg_34, frmDmrSmCfg.chkDmrSmCfg_35, frmDmrSmCfg.chkDmrSmCfg_36, frmDmrSmCfg.chkDmrSmCfg_37, frmDmrSmCfg.chkDmrSmCfg_38, frmDmrSmCfg.chkDmrSmCfg_39, frmDmrSmCfg.chkDmrSmCfg_40, frmDmrSmCfg.chkDmrSmCfg_41, frmDmrSmCfg.chkDmrSmCfg_42, frmDmrSmCfg.chkDmrSmCfg_43, frmDmrSmCfg.chkDmrSmCfg_44, frmDmrSmCfg.chkDmrSmCfg_45, frmDmrSmCfg.chkDmrSmCfg_46, frmDmrSmCfg.chkDmrSmCfg_47, frmDmrSmCfg.chkDmrSmCfg_48, frmDmrSmCfg.chkDmrSmCfg_49, frmDmrSmCfg.chkDmrSmCfg_50, frmDmrSmCfg.chkDmrSmCfg_51, frmDmrSmCfg.chkDmrSmCfg_52, frmDmrSmCfg.chkDmrSmCfg_53, frmDmrSmCfg.chkDmrSmCfg_54, frmDmrSmCfg.chkDmrSmCfg_55, frmDmrSmCfg.chkDmrSmCfg_56, frmDmrSmCfg.chkDmrSmCfg_57, frmDmrSmCfg.chkDmrSmCfg_58, frmDmrSmCfg.chkDmrSmCfg_59, frmDmrSmCfg.chkDmrSmCfg_60, frmDmrSmCfg.chkDmrSmCfg_61, frmDmrSmCfg.chkDmrSmCfg_62, frmDmrSmCfg.chkDmrSmCfg_63, frmDmrSmCfg.chkDmrSmCfg_64, frmDmrSmCfg.chkDmrSmCfg_65, frmDmrSmCfg.chkDmrSmCfg_66, frmDmrSmCfg.chkDmrSmCfg_67, frmDmrSmCfg.chkDmrSmCfg_68, frmDmrSmCfg.chkDmrSmCfg_69, frmDmrSmCfg.chkDmrSmCfg_70, frmDmrSmCfg.chkDmrSmCfg_71, frmDmrSmCfg.chkDmrSmCfg_72, frmDmrSmCfg.chkDmrSmCfg_73, frmDmrSmCfg.chkDmrSmCfg_74, frmDmrSmCfg.chkDmrSmCfg_75, frmDmrSmCfg.chkDmrSmCfg_76}

        frmDmrSmCfg.Text = ResourceStrings.Entries(1160)

        ' When RadioConfig supplies its own captions, the labels are listed in aLabels in a fixed,
        ' non-numeric order. Position i gets RadioConfig.BankNames(i) when BankBounds(i, 1) is 1,
        ' and an empty caption otherwise.
        If RadioConfig.IsBinaryChecked Then
            Dim aLabels() As Label = {frmDmrSmCfg.lblDmrSmCfg_0, frmDmrSmCfg.lblDmrSmCfg_19, frmDmrSmCfg.lblDmrSmCfg_2, frmDmrSmCfg.lblDmrSmCfg_3, frmDmrSmCfg.lblDmrSmCfg_12, frmDmrSmCfg.lblDmrSmCfg_6, frmDmrSmCfg.lblDmrSmCfg_4, frmDmrSmCfg.lblDmrSmCfg_16, frmDmrSmCfg.lblDmrSmCfg_11, frmDmrSmCfg.lblDmrSmCfg_17, frmDmrSmCfg.lblDmrSmCfg_13, frmDmrSmCfg.lblDmrSmCfg_18, frmDmrSmCfg.lblDmrSmCfg_9, frmDmrSmCfg.lblDmrSmCfg_32, frmDmrSmCfg.lblDmrSmCfg_20, frmDmrSmCfg.lblDmrSmCfg_15, frmDmrSmCfg.lblDmrSmCfg_21, frmDmrSmCfg.lblDmrSmCfg_31, frmDmrSmCfg.lblDmrSmCfg_33, frmDmrSmCfg.lblDmrSmCfg_34, frmDmrSmCfg.lblDmrSmCfg_35, frmDmrSmCfg.lblDmrSmCfg_36, frmDmrSmCfg.lblDmrSmCfg_37, frmDmrSmCfg.lblDmrSmCfg_5, frmDmrSmCfg.lblDmrSmCfg_38, frmDmrSmCfg.lblDmrSmCfg_39, frmDmrSmCfg.lblDmrSmCfg_40, frmDmrSmCfg.lblDmrSmCfg_41, frmDmrSmCfg.lblDmrSmCfg_42, frmDmrSmCfg.lblDmrSmCfg_43, frmDmrSmCfg.lblDmrSmCfg_44, frmDmrSmCfg.lblDmrSmCfg_45, frmDmrSmCfg.lblDmrSmCfg_46, frmDmrSmCfg.lblDmrSmCfg_47, frmDmrSmCfg.lblDmrSmCfg_48, frmDmrSmCfg.lblDmrSmCfg_49, frmDmrSmCfg.lblDmrSmCfg_50, frmDmrSmCfg.lblDmrSmCfg_51, frmDmrSmCfg.lblDmrSmCfg_52, frmDmrSmCfg.lblDmrSmCfg_53, frmDmrSmCfg.lblDmrSmCfg_54, frmDmrSmCfg.lblDmrSmCfg_55, frmDmrSmCfg.lblDmrSmCfg_56, frmDmrSmCfg.lblDmrSmCfg_57, frmDmrSmCfg.lblDmrSmCfg_58, frmDmrSmCfg.lblDmrSmCfg_59, frmDmrSmCfg.lblDmrSmCfg_60, frmDmrSmCfg.lblDmrSmCfg_61, frmDmrSmCfg.lblDmrSmCfg_62, frmDmrSmCfg.lblDmrSmCfg_63, frmDmrSmCfg.lblDmrSmCfg_64, frmDmrSmCfg.lblDmrSmCfg_65, frmDmrSmCfg.lblDmrSmCfg_66, frmDmrSmCfg.lblDmrSmCfg_67, frmDmrSmCfg.lblDmrSmCfg_68, frmDmrSmCfg.lblDmrSmCfg_69}
            For i = 0 To aLabels.Count - 1
                If RadioConfig.BankBounds(i, 1) = 1 Then
                    aLabels(i).Text = RadioConfig.BankNames(i)
                Else
                    aLabels(i).Text = ""
                End If
            Next
        Else
            ' Otherwise each label gets a fixed entry from ResourceStrings.Entries. lblDmrSmCfg_53
            ' reuses the entry given to lblDmrSmCfg_3.
            frmDmrSmCfg.lblDmrSmCfg_0.Text = ResourceStrings.Entries(1162)
            frmDmrSmCfg.lblDmrSmCfg_2.Text = ResourceStrings.Entries(1164)

            frmDmrSmCfg.lblDmrSmCfg_11.Text = ResourceStrings.Entries(1700)
            frmDmrSmCfg.lblDmrSmCfg_12.Text = ResourceStrings.Entries(1701)
            frmDmrSmCfg.lblDmrSmCfg_13.Text = ResourceStrings.Entries(1702)

            frmDmrSmCfg.lblDmrSmCfg_4.Text = ResourceStrings.Entries(1173)
            frmDmrSmCfg.lblDmrSmCfg_14.Text = ResourceStrings.Entries(1703)
            frmDmrSmCfg.lblDmrSmCfg_15.Text = ResourceStrings.Entries(1704)
            frmDmrSmCfg.lblDmrSmCfg_16.Text = ResourceStrings.Entries(1705)

            frmDmrSmCfg.lblDmrSmCfg_1.Text = ResourceStrings.Entries(1163)
            frmDmrSmCfg.lblDmrSmCfg_17.Text = ResourceStrings.Entries(1706)
            frmDmrSmCfg.lblDmrSmCfg_18.Text = ResourceStrings.Entries(1707)
            frmDmrSmCfg.lblDmrSmCfg_19.Text = ResourceStrings.Entries(1708)

            frmDmrSmCfg.lblDmrSmCfg_3.Text = ResourceStrings.Entries(1170)
            frmDmrSmCfg.lblDmrSmCfg_5.Text = ResourceStrings.Entries(1151)

            frmDmrSmCfg.lblDmrSmCfg_6.Text = ResourceStrings.Entries(1176)

            frmDmrSmCfg.lblDmrSmCfg_9.Text = ResourceStrings.Entries(1167)

            frmDmrSmCfg.lblDmrSmCfg_20.Text = ResourceStrings.Entries(1709)

            frmDmrSmCfg.lblDmrSmCfg_21.Text = ResourceStrings.Entries(1710)
            frmDmrSmCfg.lblDmrSmCfg_22.Text = ResourceStrings.Entries(1711)
            frmDmrSmCfg.lblDmrSmCfg_27.Text = ResourceStrings.Entries(1718)

            frmDmrSmCfg.lblDmrSmCfg_28.Text = ResourceStrings.Entries(1573)
            frmDmrSmCfg.lblDmrSmCfg_29.Text = ResourceStrings.Entries(1572)
            frmDmrSmCfg.lblDmrSmCfg_30.Text = ResourceStrings.Entries(430)
            frmDmrSmCfg.lblDmrSmCfg_31.Text = ResourceStrings.Entries(433)
            frmDmrSmCfg.lblDmrSmCfg_32.Text = ResourceStrings.Entries(434)
            frmDmrSmCfg.lblDmrSmCfg_34.Text = ResourceStrings.Entries(436)
            frmDmrSmCfg.lblDmrSmCfg_35.Text = ResourceStrings.Entries(437)
            frmDmrSmCfg.lblDmrSmCfg_36.Text = ResourceStrings.Entries(438)
            frmDmrSmCfg.lblDmrSmCfg_37.Text = ResourceStrings.Entries(439)
            frmDmrSmCfg.lblDmrSmCfg_38.Text = ResourceStrings.Entries(441)
            frmDmrSmCfg.lblDmrSmCfg_39.Text = ResourceStrings.Entries(443)
            frmDmrSmCfg.lblDmrSmCfg_40.Text = ResourceStrings.Entries(444)
            frmDmrSmCfg.lblDmrSmCfg_41.Text = ResourceStrings.Entries(445)
            frmDmrSmCfg.lblDmrSmCfg_42.Text = ResourceStrings.Entries(446)
            frmDmrSmCfg.lblDmrSmCfg_43.Text = ResourceStrings.Entries(447)
            frmDmrSmCfg.lblDmrSmCfg_44.Text = ResourceStrings.Entries(456)
            frmDmrSmCfg.lblDmrSmCfg_45.Text = ResourceStrings.Entries(460)
            frmDmrSmCfg.lblDmrSmCfg_46.Text = ResourceStrings.Entries(461)
            frmDmrSmCfg.lblDmrSmCfg_47.Text = ResourceStrings.Entries(463)
            frmDmrSmCfg.lblDmrSmCfg_48.Text = ResourceStrings.Entries(464)
            frmDmrSmCfg.lblDmrSmCfg_49.Text = ResourceStrings.Entries(1836)
            frmDmrSmCfg.lblDmrSmCfg_50.Text = ResourceStrings.Entries(1837)
            frmDmrSmCfg.lblDmrSmCfg_51.Text = ResourceStrings.Entries(1838)
            frmDmrSmCfg.lblDmrSmCfg_52.Text = ResourceStrings.Entries(1839)
            frmDmrSmCfg.lblDmrSmCfg_53.Text = ResourceStrings.Entries(1170) 'AF
            frmDmrSmCfg.lblDmrSmCfg_54.Text = ResourceStrings.Entries(1548)
            frmDmrSmCfg.lblDmrSmCfg_55.Text = ResourceStrings.Entries(1566)
            frmDmrSmCfg.lblDmrSmCfg_56.Text = ResourceStrings.Entries(1565)
            frmDmrSmCfg.lblDmrSmCfg_57.Text = ResourceStrings.Entries(1568)
            frmDmrSmCfg.lblDmrSmCfg_58.Text = ResourceStrings.Entries(1570)
            frmDmrSmCfg.lblDmrSmCfg_59.Text = ResourceStrings.Entries(1744)
            frmDmrSmCfg.lblDmrSmCfg_60.Text = ResourceStrings.Entries(1743)
            frmDmrSmCfg.lblDmrSmCfg_61.Text = ResourceStrings.Entries(2930)
            frmDmrSmCfg.lblDmrSmCfg_62.Text = ResourceStrings.Entries(2940)
            frmDmrSmCfg.lblDmrSmCfg_63.Text = ResourceStrings.Entries(629)
            frmDmrSmCfg.lblDmrSmCfg_64.Text = ResourceStrings.Entries(2947)
            frmDmrSmCfg.lblDmrSmCfg_65.Text = ResourceStrings.Entries(2948)
            frmDmrSmCfg.lblDmrSmCfg_66.Text = ResourceStrings.Entries(2980)
            frmDmrSmCfg.lblDmrSmCfg_67.Text = ResourceStrings.Entries(2981)
            frmDmrSmCfg.lblDmrSmCfg_68.Text = ResourceStrings.Entries(2962)
            frmDmrSmCfg.lblDmrSmCfg_69.Text = ResourceStrings.Entries(2972)

            '-----------------------------
            frmDmrSmCfg.lblSmConfig_Rent_0.Text = ResourceStrings.Entries(1840)
            frmDmrSmCfg.lblSmConfig_Rent_1.Text = ResourceStrings.Entries(1841)
        End If

        ' Check-box captions follow the same two paths, using aCheckBox, RadioConfig.BankRanges
        ' and BankLabels in place of the label tables.
        If RadioConfig.IsHexChecked Then
            Dim aCheckBox() As CheckBox = {frmDmrSmCfg.chkDmrSmCfg_20, frmDmrSmCfg.chkDmrSmCfg_18, frmDmrSmCfg.chkDmrSmCfg_23, frmDmrSmCfg.chkDmrSmCfg_24, frmDmrSmCfg.chkDmrSmCfg_22, frmDmrSmCfg.chkDmrSmCfg_25, frmDmrSmCfg.chkDmrSmCfg_9, frmDmrSmCfg.chkDmrSmCfg_27, frmDmrSmCfg.chkDmrSmCfg_26, frmDmrSmCfg.chkDmrSmCfg_29, frmDmrSmCfg.chkDmrSmCfg_21, frmDmrSmCfg.chkDmrSmCfg_30, frmDmrSmCfg.chkDmrSmCfg_31, frmDmrSmCfg.chkDmrSmCfg_32, frmDmrSmCfg.chkDmrSmCfg_33, frmDmrSmCfg.chkDmrSmCfg_34, frmDmrSmCfg.chkDmrSmCfg_35, frmDmrSmCfg.chkDmrSmCfg_36, frmDmrSmCfg.chkDmrSmCfg_37, frmDmrSmCfg.chkDmrSmCfg_38, frmDmrSmCfg.chkDmrSmCfg_39, frmDmrSmCfg.chkDmrSmCfg_40, frmDmrSmCfg.chkDmrSmCfg_41, frmDmrSmCfg.chkDmrSmCfg_42, frmDmrSmCfg.chkDmrSmCfg_43, frmDmrSmCfg.chkDmrSmCfg_44, frmDmrSmCfg.chkDmrSmCfg_45, frmDmrSmCfg.chkDmrSmCfg_46, frmDmrSmCfg.chkDmrSmCfg_47, frmDmrSmCfg.chkDmrSmCfg_48, frmDmrSmCfg.chkDmrSmCfg_49, frmDmrSmCfg.chkDmrSmCfg_50, frmDmrSmCfg.chkDmrSmCfg_51, frmDmrSmCfg.chkDmrSmCfg_52, frmDmrSmCfg.chkDmrSmCfg_53, frmDmrSmCfg.chkDmrSmCfg_54, frmDmrSmCfg.chkDmrSmCfg_55, frmDmrSmCfg.chkDmrSmCfg_56, frmDmrSmCfg.chkDmrSmCfg_57, frmDmrSmCfg.chkDmrSmCfg_58, frmDmrSmCfg.chkDmrSmCfg_59, frmDmrSmCfg.chkDmrSmCfg_60, frmDmrSmCfg.chkDmrSmCfg_61, frmDmrSmCfg.chkDmrSmCfg_62, frmDmrSmCfg.chkDmrSmCfg_63, frmDmrSmCfg.chkDmrSmCfg_64, frmDmrSmCfg.chkDmrSmCfg_65, frmDmrSmCfg.chkDmrSmCfg_66, frmDmrSmCfg.chkDmrSmCfg_67, frmDmrSmCfg.chkDmrSmCfg_68, frmDmrSmCfg.chkDmrSmCfg_69, frmDmrSmCfg.chkDmrSmCfg_70, frmDmrSmCfg.chkDmrSmCfg_71, frmDmrSmCfg.chkDmrSmCfg_72, frmDmrSmCfg.chkDmrSmCfg_73, frmDmrSmCfg.chkDmrSmCfg_74, frmDmrSmCfg.chkDmrSmCfg_75, frmDmrSmCfg.chkDmrSmCfg_76}
            For i = 0 To aCheckBox.Count - 1
                If RadioConfig.BankRanges(i, 1) = 1 Then
                    aCheckBox(i).Text = RadioConfig.BankLabels(i)
                Else
                    aCheckBox(i).Text = ""
                End If
            Next
        Else
            frmDmrSmCfg.chkDmrSmCfg_20.Text = ResourceStrings.Entries(1712)
            frmDmrSmCfg.chkDmrSmCfg_21.Text = ResourceStrings.Entries(1713)
            frmDmrSmCfg.chkDmrSmCfg_22.Text = ResourceStrings.Entries(1714)
            frmDmrSmCfg.chkDmrSmCfg_23.Text = ResourceStrings.Entries(1715)
            frmDmrSmCfg.chkDmrSmCfg_9.Text = ResourceStrings.Entries(345)

            frmDmrSmCfg.chkDmrSmCfg_3.Text = ResourceStrings.Entries(1168)
            frmDmrSmCfg.chkDmrSmCfg_18.Text = ResourceStrings.Entries(1716)
            frmDmrSmCfg.chkDmrSmCfg_24.Text = ResourceStrings.Entries(1717)
            frmDmrSmCfg.chkDmrSmCfg_25.Text = ResourceStrings.Entries(1794)
            frmDmrSmCfg.chkDmrSmCfg_19.Text = ResourceStrings.Entries(1179)
            frmDmrSmCfg.chkDmrSmCfg_26.Text = ResourceStrings.Entries(1719)
            frmDmrSmCfg.chkDmrSmCfg_27.Text = ResourceStrings.Entries(1720)
            frmDmrSmCfg.chkDmrSmCfg_28.Text = ResourceStrings.Entries(1799)
            frmDmrSmCfg.chkDmrSmCfg_29.Text = ResourceStrings.Entries(1800)
            ' The same model code that switches FetchConfig's AF branch also switches this
            ' caption.
            If RadioConfig.ModelCode = "LYCG003" Then
                frmDmrSmCfg.chkDmrSmCfg_30.Text = ResourceStrings.Entries(1869)
            Else
                frmDmrSmCfg.chkDmrSmCfg_30.Text = ResourceStrings.Entries(1811)
            End If
            frmDmrSmCfg.chkDmrSmCfg_31.Text = ResourceStrings.Entries(665)
            frmDmrSmCfg.chkDmrSmCfg_32.Text = ResourceStrings.Entries(662)
            frmDmrSmCfg.chkDmrSmCfg_33.Text = ResourceStrings.Entries(1188) '信道能量指示条

            frmDmrSmCfg.chkDmrSmCfg_34.Text = ResourceStrings.Entries(687)
            frmDmrSmCfg.chkDmrSmCfg_35.Text = ResourceStrings.Entries(686)
            frmDmrSmCfg.chkDmrSmCfg_36.Text = ResourceStrings.Entries(685) 'IO信道方向，显示反向
            frmDmrSmCfg.chkDmrSmCfg_37.Text = ResourceStrings.Entries(932) 'IO信道由桩干到频点,显示反向
            frmDmrSmCfg.chkDmrSmCfg_38.Text = ResourceStrings.Entries(933)
            frmDmrSmCfg.chkDmrSmCfg_39.Text = ResourceStrings.Entries(738)
            frmDmrSmCfg.chkDmrSmCfg_40.Text = ResourceStrings.Entries(739) '操作区不能加区
            frmDmrSmCfg.chkDmrSmCfg_41.Text = ResourceStrings.Entries(621)
            frmDmrSmCfg.chkDmrSmCfg_42.Text = ResourceStrings.Entries(631) 'FM MR板
            frmDmrSmCfg.chkDmrSmCfg_43.Text = ResourceStrings.Entries(632)
            frmDmrSmCfg.chkDmrSmCfg_44.Text = ResourceStrings.Entries(633)
            frmDmrSmCfg.chkDmrSmCfg_45.Text = ResourceStrings.Entries(1833)
            frmDmrSmCfg.chkDmrSmCfg_46.Text = ResourceStrings.Entries(1834)
            frmDmrSmCfg.chkDmrSmCfg_47.Text = ResourceStrings.Entries(1835)
            frmDmrSmCfg.chkDmrSmCfg_48.Text = ResourceStrings.Entries(1842)
            frmDmrSmCfg.chkDmrSmCfg_49.Text = ResourceStrings.Entries(1843)
            frmDmrSmCfg.chkDmrSmCfg_50.Text = ResourceStrings.Entries(1855)
            frmDmrSmCfg.chkDmrSmCfg_51.Text = ResourceStrings.Entries(1856)
            frmDmrSmCfg.chkDmrSmCfg_52.Text = ResourceStrings.Entries(1857)
            frmDmrSmCfg.chkDmrSmCfg_53.Text = ResourceStrings.Entries(1866)
            frmDmrSmCfg.chkDmrSmCfg_54.Text = ResourceStrings.Entries(1898) '双收
            frmDmrSmCfg.chkDmrSmCfg_55.Text = ResourceStrings.Entries(1899) '双守
            frmDmrSmCfg.chkDmrSmCfg_56.Text = ResourceStrings.Entries(1897)
            frmDmrSmCfg.chkDmrSmCfg_57.Text = ResourceStrings.Entries(3080)

            frmDmrSmCfg.chkDmrSmCfg_58.Text = ResourceStrings.Entries(3081)
            frmDmrSmCfg.chkDmrSmCfg_59.Text = ResourceStrings.Entries(3082)
            frmDmrSmCfg.chkDmrSmCfg_60.Text = ResourceStrings.Entries(3083)
            frmDmrSmCfg.chkDmrSmCfg_61.Text = ResourceStrings.Entries(3084)
            frmDmrSmCfg.chkDmrSmCfg_62.Text = ResourceStrings.Entries(3085)
            frmDmrSmCfg.chkDmrSmCfg_63.Text = ResourceStrings.Entries(3086)
            frmDmrSmCfg.chkDmrSmCfg_64.Text = ResourceStrings.Entries(3087)
            frmDmrSmCfg.chkDmrSmCfg_65.Text = ResourceStrings.Entries(3088)
            frmDmrSmCfg.chkDmrSmCfg_66.Text = ResourceStrings.Entries(3089)
            frmDmrSmCfg.chkDmrSmCfg_67.Text = ResourceStrings.Entries(3090)
            frmDmrSmCfg.chkDmrSmCfg_68.Text = ResourceStrings.Entries(3091)
            frmDmrSmCfg.chkDmrSmCfg_69.Text = ResourceStrings.Entries(3092)
            frmDmrSmCfg.chkDmrSmCfg_70.Text = ResourceStrings.Entries(3093)
            frmDmrSmCfg.chkDmrSmCfg_71.Text = ResourceStrings.Entries(3094)
            frmDmrSmCfg.chkDmrSmCfg_72.Text = ResourceStrings.Entries(3095)

            frmDmrSmCfg.chkDmrSmCfg_73.Text = ResourceStrings.Entries(3096)
            frmDmrSmCfg.chkDmrSmCfg_74.Text = ResourceStrings.Entries(3097)

            frmDmrSmCfg.chkDmrSmCfg_75.Text = ResourceStrings.Entries(2970)
            frmDmrSmCfg.chkDmrSmCfg_76.Text = ResourceStrings.Entries(2971)
        End If

        ' In either RadioConfig mode, slot i gets BankBounds(i, 0) or BankRanges(i, 0) when the
        ' matching flag is 1, and otherwise keeps 4095. With neither mode every slot stays 4095,
        ' so this function places nothing and makes nothing visible.
        If RadioConfig.IsBinaryChecked Or RadioConfig.IsHexChecked Then
            '暂存备份
            For i = 0 To bComboBoxOrder.Count - 1
                If RadioConfig.BankBounds(i, 1) = 1 Then
                    bComboBoxOrder(i) = RadioConfig.BankBounds(i, 0)
                End If
            Next

            For i = 0 To bCheckBoxOrder.Count - 1
                If RadioConfig.BankRanges(i, 1) = 1 Then
                    bCheckBoxOrder(i) = RadioConfig.BankRanges(i, 0)
                End If
            Next
        End If

        ' In repeater mode slot 16 is emptied after the copy. Whatever control RadioConfig ordered
        ' there is neither placed nor made visible here.
        If RadioConfig.IsRepeaterMode Then bComboBoxOrder(16) = 4095

        '决定对齐方式
        If LayoutScale <= 0 Then
            ' The scale is cboDmrSmCfg_0.Left divided by 930. A Left of 1395 gives 1.5, which puts
            ' the columns at 375 and 990 instead of 250 and 660. A Left of 8 or less is taken as
            ' unscaled, 1.
            If frmDmrSmCfg.cboDmrSmCfg_0.Left > 8 Then
                LayoutScale = frmDmrSmCfg.cboDmrSmCfg_0.Left / 930
            Else
                LayoutScale = 1
            End If
        End If

        ' Only C1X(1) and C1X(3) are used: the left and right column x positions.
        C1X(1) = CInt(250 * LayoutScale)
        C1X(3) = CInt(660 * LayoutScale)

        Dim yCombo As Integer                               'Y
        Dim cComboX As Integer                              'X

        cComboX = 0
        ' Controls fill two columns row by row. Even counts go left, odd counts go right, and y
        ' advances 35 after each pair. A combo sits 3 pixels above the row's y.
        yCombo = 55
        For i = 0 To bComboBoxOrder.Count - 1
            j = bComboBoxOrder(i)
            If j <> 4095 Then
                If cComboX Mod 2 <> 0 Then
                    bComboBoxIndex(j).Location = New Point(C1X(3), yCombo - 3)
                    ' The label is right-aligned 3 pixels before the combo's left edge. Example: a
                    ' 100-pixel label beside a combo at x 660 is placed at 660 - 100 - 3 = 557.
                    bLabelIndex(j).Location = New Point(bComboBoxIndex(j).Location.X - GetLabelWidth(bLabelIndex(j)) - 3, yCombo)
                Else
                    bComboBoxIndex(j).Location = New Point(C1X(1), yCombo - 3)
                    bLabelIndex(j).Location = New Point(bComboBoxIndex(j).Location.X - GetLabelWidth(bLabelIndex(j)) - 3, yCombo)
                End If

                '可见
                bLabelIndex(j).Visible = True
                bComboBoxIndex(j).Visible = True

                cComboX = cComboX + 1
                If cComboX Mod 2 = 0 Then yCombo = yCombo + 35
            End If
        Next

        '增加一空行
        yCombo = yCombo + 25

        cComboX = 0                     'X
        ' The gap before the check boxes is 25 plus 35. With three combos, their rows sit at 52
        ' and 87, yCombo ends at 90, and the first check-box row is at 150. An odd count does not
        ' advance y after its last combo, so the gap is measured from that row.
        yCombo = yCombo + 35
        ' Only the first 64 of the 128 check-box slots are read.
        For i = 0 To 63
            j = bCheckBoxOrder(i)
            If j <> 4095 Then

                If cComboX Mod 2 <> 0 Then
                    bCheckBox(j).Location = New Point(C1X(3), yCombo)
                Else
                    bCheckBox(j).Location = New Point(C1X(1), yCombo)
                End If
                bCheckBox(j).Visible = True

                cComboX = cComboX + 1
                If cComboX Mod 2 = 0 Then yCombo = yCombo + 35
            End If
        Next

        '租机
        If frmDmrSmCfg.lblDmrSmCfg_52.Visible Then
            ' The extra row sits to the right of cboDmrSmCfg_52 on the same y, at fixed offsets of
            ' 46, 29 and 36 pixels. It is shown only if lblDmrSmCfg_52 reports Visible at this
            ' point.
            Dim yRent As Integer = frmDmrSmCfg.cboDmrSmCfg_52.Location.Y
            frmDmrSmCfg.lblSmConfig_Rent_0.Location = New Point(frmDmrSmCfg.cboDmrSmCfg_52.Location.X + 46 + 0, yRent + 5)
            frmDmrSmCfg.cboSmConfig_Rent_0.Location = New Point(frmDmrSmCfg.lblSmConfig_Rent_0.Location.X + 29 + 0, yRent)
            frmDmrSmCfg.lblSmConfig_Rent_1.Location = New Point(frmDmrSmCfg.cboSmConfig_Rent_0.Location.X + 36 + 0, yRent + 5)

            frmDmrSmCfg.lblSmConfig_Rent_0.Visible = True
            frmDmrSmCfg.lblSmConfig_Rent_1.Visible = True
            frmDmrSmCfg.cboSmConfig_Rent_0.Visible = True
        End If

        ' Most lists are cleared before filling, so repeated calls do not pile up items.
        ' FetchConfig's range checks depend on the counts produced from here down.
        frmDmrSmCfg.cboDmrSmCfg_0.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_0.Items.Add(ResourceStrings.Entries(1182))
        ' LYCG003 gets five explicit steps; other models get 1-1 to 1-5. Both paths give six items
        ' including the leading entry.
        If RadioConfig.ModelCode = "LYCG003" Then
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 1")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 3")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 6")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 8")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 10")
        Else
            For i = 1 To 5
                frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1-" & i)
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_2.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_2.Items.Add(ResourceStrings.Entries(1183))
        ' Index i shows i * 2 for i from 1, so 250 steps reach 500.
        For i = 1 To 250
            frmDmrSmCfg.cboDmrSmCfg_2.Items.Add(CStr(i * 2))
        Next

        frmDmrSmCfg.cboDmrSmCfg_11.Items.Clear()
        If RadioConfig.ZoneCount >= 1 Then
            For i = 1 To RadioConfig.ZoneCount
                ' ZoneNames is read from index 1 to ZoneCount, and each value is converted to a
                ' resource index. With no zones, the seven entries from 1730 are used.
                frmDmrSmCfg.cboDmrSmCfg_11.Items.Add(ResourceStrings.Entries(CInt(RadioConfig.ZoneNames(i))))
            Next
        Else
            For i = 0 To 6
                frmDmrSmCfg.cboDmrSmCfg_11.Items.Add(ResourceStrings.Entries(1730 + i))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_12.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_12.Items.Add(ResourceStrings.Entries(1737))
        For i = 1 To 18
            frmDmrSmCfg.cboDmrSmCfg_12.Items.Add(CStr(i * 15) & ResourceStrings.Entries(1738))
        Next

        frmDmrSmCfg.cboDmrSmCfg_13.Items.Clear()

        Dim bIndex As Integer
        ' When SelcallEndIndex is positive, that many resource indices come from
        ' RadioConfig.ZoneSizes; otherwise 14 fixed entries are used.
        If RadioConfig.SelcallEndIndex > 0 Then
            For bIndex = 0 To RadioConfig.SelcallEndIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_13.Items.Add(ResourceStrings.Entries(RadioConfig.ZoneSizes(bIndex)))
            Next
        Else
            For i = 0 To 13
                frmDmrSmCfg.cboDmrSmCfg_13.Items.Add(ResourceStrings.Entries(1745 + i))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_4.Items.Clear()
        For i = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_4.Items.Add(CStr(i) & ResourceStrings.Entries(1766))
        Next


        ' Eight fixed values. FetchConfig sets Text directly, so a stored value outside this list
        ' can still be shown.
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2700")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2800")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2900")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3000")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3100")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3200")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3300")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3400")


        frmDmrSmCfg.cboDmrSmCfg_14.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_14.Items.Add(ResourceStrings.Entries(1759))
        For i = 1 To 10
            frmDmrSmCfg.cboDmrSmCfg_14.Items.Add(CStr(i) & ResourceStrings.Entries(1760))
        Next


        frmDmrSmCfg.cboDmrSmCfg_15.Items.Clear()
        For i = 0 To 3
            frmDmrSmCfg.cboDmrSmCfg_15.Items.Add(ResourceStrings.Entries(1761 + i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_16.Items.Clear()

        ' VoxLevelPara is used only when its text is 6 or 7 characters long. The code reads
        ' TmpArr(0) as a count and TmpArr(1) as a first resource index. Example: 10_1766 has 7
        ' characters and yields Entries(1766) to Entries(1775). Any other length falls back to 1
        ' to 10, each followed by Entries(1766).
        Dim strIniValues As String = SettingsStore.ReadValue("Soft_Cfg", "VoxLevelPara")
        Const CnSEP1 As String = "_"
        Dim sLst As Integer, sFst As Integer

        Dim TmpArr() As String = {""}
        If Len(strIniValues) = 7 Or Len(strIniValues) = 6 Then
            HexParser.SplitText(TmpArr, strIniValues, CnSEP1)
            ' CInt raises on a part that is not numeric, and that error propagates to the caller,
            ' since this function has no handler.
            sLst = CInt(TmpArr(0))
            sFst = CInt(TmpArr(1))

            For i = 0 To sLst - 1
                frmDmrSmCfg.cboDmrSmCfg_16.Items.Add(ResourceStrings.Entries(sFst + i))
            Next
        Else
            For i = 1 To 10
                frmDmrSmCfg.cboDmrSmCfg_16.Items.Add(CStr(i) & ResourceStrings.Entries(1766))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_32.Items.Clear()
        Dim VolumeMinLevel As String = SettingsStore.ReadValue("Soft_Cfg", "VolumeMinLevel")
        ' A value equal to Error, or one that is not numeric, falls back to 0 for the minimum and
        ' 5 for the maximum, giving six items, 0 to 5. A maximum below the minimum leaves the list
        ' empty.
        If (VolumeMinLevel = "Error") Or Not IsNumeric(VolumeMinLevel) Then VolumeMinLevel = "0"

        Dim VolumeMaxLevel As String = SettingsStore.ReadValue("Soft_Cfg", "VolumeMaxLevel")
        If (VolumeMaxLevel = "Error") Or Not IsNumeric(VolumeMaxLevel) Then VolumeMaxLevel = "5"

        For i = CInt(VolumeMinLevel) To CInt(VolumeMaxLevel)
            frmDmrSmCfg.cboDmrSmCfg_32.Items.Add(CStr(i) & "")
        Next

        frmDmrSmCfg.cboDmrSmCfg_34.Items.Clear()
        If RadioConfig.SmsStartIndex > 0 Then
            For i = 0 To RadioConfig.SmsStartIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(ResourceStrings.Entries(436) & " " & (i + 1))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(ResourceStrings.Entries(436) & " 1")
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(ResourceStrings.Entries(436) & " 2")
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(ResourceStrings.Entries(436) & " 3")
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(ResourceStrings.Entries(436) & " 4")
        End If

        frmDmrSmCfg.cboDmrSmCfg_35.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_35.Items.Add(ResourceStrings.Entries(1730))       '关闭
        frmDmrSmCfg.cboDmrSmCfg_35.Items.Add(ResourceStrings.Entries(1731))       '开启

        frmDmrSmCfg.cboDmrSmCfg_36.Items.Clear()
        For i = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_36.Items.Add((i + 1) & ResourceStrings.Entries(404))
        Next

        frmDmrSmCfg.cboDmrSmCfg_37.Items.Clear()
        For i = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_37.Items.Add((i + 1) & ResourceStrings.Entries(399))
        Next

        frmDmrSmCfg.cboDmrSmCfg_38.Items.Clear()
        For i = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_38.Items.Add(ResourceStrings.Entries(442) & CStr(i + 1))
        Next

        frmDmrSmCfg.cboDmrSmCfg_39.Items.Clear()
        If RadioConfig.HighPowerMode Then
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(ResourceStrings.Entries(635))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(ResourceStrings.Entries(747))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(ResourceStrings.Entries(636))
        Else
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(ResourceStrings.Entries(635))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(ResourceStrings.Entries(636))
        End If

        frmDmrSmCfg.cboDmrSmCfg_40.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(ResourceStrings.Entries(550))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(ResourceStrings.Entries(551))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(ResourceStrings.Entries(552))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(ResourceStrings.Entries(553))

        ' 256 items for indices 0 to 255, each shown one higher.
        frmDmrSmCfg.cboDmrSmCfg_41.Items.Clear()
        For i = 0 To 255
            frmDmrSmCfg.cboDmrSmCfg_41.Items.Add(CStr(i + 1))
        Next

        frmDmrSmCfg.cboDmrSmCfg_42.Items.Clear()
        For i = 0 To 63
            frmDmrSmCfg.cboDmrSmCfg_42.Items.Add(CStr(i + 0))
        Next

        frmDmrSmCfg.cboDmrSmCfg_43.Items.Clear()
        For i = 0 To 7
            frmDmrSmCfg.cboDmrSmCfg_43.Items.Add(ResourceStrings.Entries(448 + i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_44.Items.Clear()
        For i = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_44.Items.Add(ResourceStrings.Entries(457 + i))
        Next


        frmDmrSmCfg.cboDmrSmCfg_45.Items.Clear()
        For i = 0 To 1
            frmDmrSmCfg.cboDmrSmCfg_45.Items.Add(ResourceStrings.Entries(458 + i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_47.Items.Clear()
        ' Sort_0 gives a leading entry plus 1 to 20 (21 items); any other label gives 11 items.
        ' Option Compare Text makes this test case-insensitive.
        If RadioConfig.SelcallLabel = "Sort_0" Then
            frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(ResourceStrings.Entries(550))
            For i = 1 To 20
                frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(CStr(i))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(ResourceStrings.Entries(550))
            For i = 1 To 10
                frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(CStr(i))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_48.Items.Clear()
        ' The upper bound is inclusive: GpsIntervalSeconds = 9 gives ten items, 1 to 10, each
        ' followed by Entries(465).
        For i = 0 To RadioConfig.GpsIntervalSeconds
            frmDmrSmCfg.cboDmrSmCfg_48.Items.Add((i + 1) & " " & ResourceStrings.Entries(465))
        Next

        frmDmrSmCfg.cboDmrSmCfg_54.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1730))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1549))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1550))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1551))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1552))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1553))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1554))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1555))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(ResourceStrings.Entries(1556))


        ' Gain ranges default to 0 to 63 for the speaker and 0 to 15 for the mic. Each bound is
        ' replaced only when its setting is numeric.
        frmDmrSmCfg.cboDmrSmCfg_55.Items.Clear()
        Dim minA As Integer = 0
        Dim maxA As Integer = 63
        Dim strIni As String = SettingsStore.ReadValue("Soft_Cfg", "SpkGainMin")
        If IsNumeric(strIni) Then
            minA = CInt(strIni)
        End If

        strIni = SettingsStore.ReadValue("Soft_Cfg", "SpkGainMax")
        If IsNumeric(strIni) Then
            maxA = CInt(strIni)
        End If

        For i = minA To maxA
            frmDmrSmCfg.cboDmrSmCfg_55.Items.Add(CStr(i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_56.Items.Clear()
        minA = 0
        maxA = 15
        strIni = SettingsStore.ReadValue("Soft_Cfg", "MicGainMin")
        If IsNumeric(strIni) Then
            minA = CInt(strIni)
        End If

        strIni = SettingsStore.ReadValue("Soft_Cfg", "MicGainMax")
        If IsNumeric(strIni) Then
            maxA = CInt(strIni)
        End If

        For i = minA To maxA
            frmDmrSmCfg.cboDmrSmCfg_56.Items.Add(CStr(i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_51.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_51.Items.Add(ResourceStrings.Entries(1792))
        For i = 1 To 60
            frmDmrSmCfg.cboDmrSmCfg_51.Items.Add(CStr(i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_57.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_57.Items.Add(ResourceStrings.Entries(1792))
        For i = 1 To 10
            frmDmrSmCfg.cboDmrSmCfg_57.Items.Add(CStr(i))
        Next

        ' When SelcallStartIndex is positive, resource indices come from RadioConfig.ZoneStarts;
        ' otherwise six fixed entries are used, and FetchConfig's fallback of 3 falls inside them.
        frmDmrSmCfg.cboDmrSmCfg_58.Items.Clear()
        If RadioConfig.SelcallStartIndex > 0 Then
            For bIndex = 0 To RadioConfig.SelcallStartIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(RadioConfig.ZoneStarts(bIndex)))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1858)) '马达
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1859))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1860))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1861))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1862))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(ResourceStrings.Entries(1863))
        End If

        'M1信道状态 980
        ComboBoxDataLoader.LoadChannelList()
        frmDmrSmCfg.cboDmrSmCfg_59.Items.Clear()
        ' Same bit 64 of byte 230 that FetchConfig reads. Set gives 2048 entries, 0000 to 2047;
        ' clear gives 200 entries, 000 to 199. The list reflects the buffer at this moment, and
        ' FetchConfig does not rebuild it.
        If (RadioMemory.Buffer(ConfigBaseOffset + 230) And 64) <> 0 Then
            For i = 0 To 2047
                frmDmrSmCfg.cboDmrSmCfg_59.Items.Add(Format(i, "0000"))
            Next
        Else
            For i = 0 To 199
                frmDmrSmCfg.cboDmrSmCfg_59.Items.Add(Format(i, "000"))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_60.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_60.Items.Add(ResourceStrings.Entries(1792))
        For i = 1 To 7
            frmDmrSmCfg.cboDmrSmCfg_60.Items.Add(ResourceStrings.Entries(2919 + i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_61.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(ResourceStrings.Entries(2931))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(ResourceStrings.Entries(2932))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(ResourceStrings.Entries(2933))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(ResourceStrings.Entries(2934))

        frmDmrSmCfg.cboDmrSmCfg_62.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_62.Items.Add(ResourceStrings.Entries(1792))
        For i = 1 To 30
            frmDmrSmCfg.cboDmrSmCfg_62.Items.Add(i & " " & ResourceStrings.Entries(399))
        Next

        frmDmrSmCfg.cboDmrSmCfg_63.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_63.Items.Add(ResourceStrings.Entries(1792))
        frmDmrSmCfg.cboDmrSmCfg_63.Items.Add(ResourceStrings.Entries(1793))

        frmDmrSmCfg.cboDmrSmCfg_64.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_64.Items.Add(ResourceStrings.Entries(2949))
        frmDmrSmCfg.cboDmrSmCfg_64.Items.Add(ResourceStrings.Entries(2950))

        frmDmrSmCfg.cboDmrSmCfg_65.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_65.Items.Add(ResourceStrings.Entries(2949))
        frmDmrSmCfg.cboDmrSmCfg_65.Items.Add(ResourceStrings.Entries(2950))

        ' Both lists get DelayUtil.ChannelCount entries. A count of 0 leaves them empty, which
        ' FetchConfig tests for before selecting.
        frmDmrSmCfg.cboDmrSmCfg_66.Items.Clear()
        For i = 1 To DelayUtil.ChannelCount
            frmDmrSmCfg.cboDmrSmCfg_66.Items.Add(CStr(i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_67.Items.Clear()
        For i = 1 To DelayUtil.ChannelCount
            frmDmrSmCfg.cboDmrSmCfg_67.Items.Add(CStr(i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_68.Items.Clear()
        For i = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_68.Items.Add(ResourceStrings.Entries(2963 + i))
        Next

        ' 16 items: Entries(1737), then 100 to 1500 in steps of 100, each followed by
        ' Entries(373).
        frmDmrSmCfg.cboDmrSmCfg_69.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_69.Items.Add(ResourceStrings.Entries(1737))
        For i = 1 To 15
            frmDmrSmCfg.cboDmrSmCfg_69.Items.Add((i * 100) & " " & ResourceStrings.Entries(373))
        Next

        ' In the "True" model-name mode both lists get exactly the two items that FetchConfig's
        ' 1/2 mapping expects.
        If RadioConfig.ModelName = "True" Then
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(ResourceStrings.Entries(1768))
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(ResourceStrings.Entries(1769))

            frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(ResourceStrings.Entries(1768))
            frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(ResourceStrings.Entries(1769))
        Else
            ' Otherwise each list is replaced only when its own table count is positive, so if
            ' just one count is positive the other list keeps its previous items. When both counts
            ' are zero, each list gets three fixed entries from 1767.
            If RadioConfig.ContactEndIndex > 0 Or RadioConfig.DtmfStartIndex > 0 Then
                If (RadioConfig.ContactEndIndex > 0) Then
                    frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
                    For bIndex = 0 To RadioConfig.ContactEndIndex - 1
                        frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(ResourceStrings.Entries(RadioConfig.PresetLevels(bIndex)))
                    Next
                End If

                If (RadioConfig.DtmfStartIndex > 0) Then
                    frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
                    For bIndex = 0 To RadioConfig.DtmfStartIndex - 1
                        frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(ResourceStrings.Entries(RadioConfig.PresetCodes(bIndex)))
                    Next
                End If
            Else
                frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
                For i = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(ResourceStrings.Entries(1767 + i))
                Next

                frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
                For i = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(ResourceStrings.Entries(1767 + i))
                Next
            End If
        End If


        frmDmrSmCfg.cboDmrSmCfg_19.Items.Clear()
        For i = 0 To 8
            frmDmrSmCfg.cboDmrSmCfg_19.Items.Add(ResourceStrings.Entries(1770 + i))
        Next

        ' Three layouts for the AF lists. With both counts positive, the mode list comes from
        ' SlotIndices, and the AF list gets a leading Entries(1183) plus SlotFlags. With only
        ' ZoneStartIndex positive, SlotFlags fill the mode list and the AF list is left untouched.
        ' Otherwise there are two or three fixed entries.
        If RadioConfig.ZoneEndIndex > 0 And RadioConfig.ZoneStartIndex > 0 Then
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            For bIndex = 0 To RadioConfig.ZoneEndIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(ResourceStrings.Entries(RadioConfig.SlotIndices(bIndex)))
            Next

            frmDmrSmCfg.cboDmrSmCfg_53.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_53.Items.Add(ResourceStrings.Entries(1183))
            For bIndex = 0 To RadioConfig.ZoneStartIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_53.Items.Add(ResourceStrings.Entries(RadioConfig.SlotFlags(bIndex)))
            Next
        ElseIf RadioConfig.ZoneStartIndex > 0 Then
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            For bIndex = 0 To RadioConfig.ZoneStartIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(ResourceStrings.Entries(RadioConfig.SlotFlags(bIndex)))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            ' Dual watch leaves out Entries(1184), keeping 1183 and 1185.
            If RadioConfig.IsDualWatch Then
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(ResourceStrings.Entries(1183))
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(ResourceStrings.Entries(1185))
            Else
                For i = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(ResourceStrings.Entries(1183 + i))
                Next
            End If
        End If

        frmDmrSmCfg.cboDmrSmCfg_6.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_6.Items.Add(ResourceStrings.Entries(1779))
        For i = 1 To 7
            frmDmrSmCfg.cboDmrSmCfg_6.Items.Add(ResourceStrings.Entries(1780) & i)
        Next

        frmDmrSmCfg.cboDmrSmCfg_9.Items.Clear()
        For i = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_9.Items.Add(ResourceStrings.Entries(1785 + i))
        Next

        frmDmrSmCfg.cboDmrSmCfg_20.Items.Clear()
        For i = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_20.Items.Add(ResourceStrings.Entries(1739 + i))
        Next

        ' When DtmfEndIndex is positive, resource indices come from RadioConfig.ZoneIndices;
        ' otherwise two fixed entries are used.
        frmDmrSmCfg.cboDmrSmCfg_21.Items.Clear()
        If RadioConfig.DtmfEndIndex > 0 Then
            For bIndex = 0 To RadioConfig.DtmfEndIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(ResourceStrings.Entries(RadioConfig.ZoneIndices(bIndex)))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(ResourceStrings.Entries(402))
            frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(ResourceStrings.Entries(401))
        End If

        ' The AF label gets the tooltip Entries(3037) only when group mode is off.
        If Not RadioConfig.IsGroupEnabled Then
            frmDmrSmCfg.ttDmrSmCfg_0.SetToolTip(frmDmrSmCfg.lblDmrSmCfg_53, ResourceStrings.Entries(3037))
        End If

        ' Ends the updates begun at the start, walking the same two levels of controls.
        For Each C As Control In frmDmrSmCfg.Controls
            If TypeOf C Is ComboBox Then CType(C, ComboBox).EndUpdate()
            If C.HasChildren Then
                For Each cIn As Control In C.Controls
                    If TypeOf cIn Is ComboBox Then CType(cIn, ComboBox).EndUpdate()
                Next
            End If
        Next

        frmDmrSmCfg.ResumeLayout(True)

        Return True

    End Function


    ''' <summary>
    ''' Rewrites byte 4, the index FetchConfig shows in cboDmrSmCfg_3, based on the UI language:
    ''' LanguageId 1 or 2 gives 1, and anything else gives 2. The byte changes only when it is
    ''' already nonzero and RadioConfig.SoftwareVersion is not the text False, so a stored 0 stays
    ''' 0. Example: LanguageId 3 with byte 1 writes 2. The result is always True.
    ''' </summary>
    Public Function ApplyRadioMode() As Boolean

        Dim v As Integer

        Select Case ResourceStrings.LanguageId
            Case 1 : v = 1
            Case 2 : v = 1
            Case 3 : v = 2
            Case Else : v = 2
        End Select

        If RadioMemory.Buffer(ConfigBaseOffset + 4) Then
            If RadioConfig.SoftwareVersion <> "False" Then
                If RadioMemory.Buffer(ConfigBaseOffset + 4) <> 0 Then
                    RadioMemory.Buffer(ConfigBaseOffset + 4) = v
                End If
            End If
        End If

        Return True

    End Function

    'strScrFre: 300 to 4000
    Public Function SetScramblerFrequency(ByVal strScrFre As String) As Boolean
        ' Empty text changes nothing. Non-numeric text, or a number outside 300 to 4000, becomes
        ' 3400 and is written back into cboDmrSmCfg_5, so the box shows what gets stored.
        If strScrFre <> "" Then
            Dim ts As Integer
            If IsNumeric(strScrFre) Then
                ts = CInt(strScrFre)
                If ts < 300 Or ts > 4000 Then
                    ts = 3400
                    frmDmrSmCfg.cboDmrSmCfg_5.Text = CStr(ts)
                End If
            Else
                ts = 3400
                frmDmrSmCfg.cboDmrSmCfg_5.Text = CStr(ts)
            End If

            ' Inverse of FetchConfig's scaling: 3400 * 65536 / 18466 = 12066.6, which CInt rounds
            ' to 12067. The Mod keeps the result within 16 bits; in the accepted range the largest
            ' result, for 4000, is 14196.
            ts = CInt(ts * 65536 / 18466) Mod 65536
            ' Stored big-endian to match FetchConfig: 12067 gives low byte 35 at offset 20 and
            ' high byte 47 at offset 19.
            RadioMemory.Buffer(ConfigBaseOffset + 20) = ts Mod 256
            RadioMemory.Buffer(ConfigBaseOffset + 19) = ts \ 256

        End If

        ' Returns True in every case, including empty input.
        Return True
    End Function

    ''' <summary>
    ''' Reloads the values into the controls, but only when ModeGate.ExtFuncEnabled is set and
    ''' Initialize has completed. The lists are not rebuilt, so FetchConfig checks against the lists
    ''' PopulateControls last built.
    ''' </summary>
    Public Sub OnFormActivated()
        On Error GoTo L0

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not isInitialized Then Exit Sub

        ' FetchConfig logs its own failures and returns False. That result is ignored here, so L0
        ' catches only errors raised outside it.
        FetchConfig()
        Exit Sub

L0:
        AppLogger.LogError("modDmrSmCfg->DmrSmCfg_OnFormActivated  260926_0915  261001_091347")
    End Sub

    ''' <summary>
    ''' Same guards and reload as OnFormActivated; the two differ only in the text they log.
    ''' </summary>
    Public Sub RefreshFromMirror()
        On Error GoTo L0

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not isInitialized Then Exit Sub

        FetchConfig()
        Exit Sub

L0:
        AppLogger.LogError("modDmrSmCfg->DmrSmCfg_RefreshFromMirror  260926_0915  261001_091348")

    End Sub

End Module
