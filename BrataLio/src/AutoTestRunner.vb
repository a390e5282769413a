' Runs an automatic tune-up of a radio against a test set. Per-frequency power and squelch
' settings live as bits and 16-bit words in the RadioMemory._10C3 buffer at ConfigBaseAddress, and
' are mirrored into frmAutoTest checkboxes and combo boxes. Load and Save pairs move one item
' between the buffer and its control, and LoadAllSettings loads everything after
' ApplyDefaultTables. A run opens the port, waits for a handshake, then adjusts power rows 0–2 and
' squelch rows 3–4 across 70 columns, framing each request in CommandBuffer. DeviceMode,
' ReceiveMode and LastSquelchSetting cache test-set state so repeated mode requests are skipped,
' and Option Compare Text makes every string equality here case-insensitive.
Option Compare Text

Module AutoTestRunner
    ''' <summary>
    ''' Set to True by RunAutoTestSequence just after OpenCommPort succeeds. It is set back to False
    ''' before the debug record is written and on both the success and the L0 exits, so it is True
    ''' only while the adjustment loop owns the port.
    ''' </summary>
    Public IsDebugRunning As Boolean
    ''' <summary>
    ''' When True and the model code matches the special code tested in RunAutoTestSequence, a run
    ''' first calls ReadStatus._EEC(3). The run refuses to start if that call fails or if the four
    ''' signature bytes equal SavedDebugSignature.
    ''' </summary>
    Public IsSerialCheckEnabled As Boolean
    ''' <summary>
    ''' Four bytes copied from RadioMemory._10D3(0..3) only after a run ends with AllItemsPassed.
    ''' The next guarded run compares all four with the current bytes and stops at once when every
    ''' one matches, so a unit that already passed is not adjusted again.
    ''' </summary>
    Public SavedDebugSignature(3) As Byte

    ''' <summary>
    ''' Set True at the start of each run and cleared by any failing power or squelch item or by the
    ''' L0 exit. Only a True value leads to saving the signature and, with chkAutoTest_AutoAdj_9
    ''' checked, to enabling tmrAutoTest_2.
    ''' </summary>
    Public AllItemsPassed As Boolean      ' 240727-213101 是否全部调试成功
    ''' <summary>
    ''' Shown in txtAutoTest_0. It is increased only when a run reaches its end without
    ''' chkAutoTest_1 having been checked to abort, and nothing in this module resets it.
    ''' </summary>
    Public CompletedRunCount As Integer      ' 240801-172601 累加 调试成功的次数
    ''' <summary>
    ''' Numbers each AppendStatus line. ClearStatusLog sets it to 0, so the first line after a clear
    ''' is numbered 1.
    ''' </summary>
    Public LogLineCount As Integer      ' 240728-155201 总调节提示次数
    ''' <summary>
    ''' Assigned only in LoadAllSettings, to the same value as ADDR_FIR_Config_Para. Every Is, Load
    ''' and Save helper and CalcPowerRange add their offsets to it, so those helpers address the
    ''' buffer from offset 0 until LoadAllSettings has run.
    ''' </summary>
    Public ConfigBaseAddress As Integer      ' 240802-111901 所操作的配置参数的首地址
    ''' <summary>
    ''' The frame is filled piece by piece before each RadioProtocol._68 call. Bytes 0–3 hold the
    ''' frequency from BuildCommandFrame, byte 4 the value from SetCommandSquelchByte, byte 5 the
    ''' mode code, bytes 6–7 a value from SetCommandReadValue, and bytes 8–11 TargetRange low and
    ''' high as little-endian words. Bytes 12–15 are not written here, and bytes a later call skips
    ''' keep their earlier contents.
    ''' </summary>
    Public CommandBuffer(15) As Byte     ' 240803-190301 目标处理码,读命令和写命令
    ''' <summary>
    ''' Lower and upper bound of the NarrowPowerRange search window, on the 0–255 adjust-value
    ''' scale. A -1 in either slot means that bound is not set yet; AdjustPowerForItem puts -1 in
    ''' both at the start of each pass.
    ''' </summary>
    Public PowerRange(1) As Integer   ' 240827-130101 保存调节范围值
    ''' <summary>
    ''' Accepted power window in hundredths of a watt, so 420 means 4.20 W. CalcPowerRange fills it
    ''' with TargetRange(0) ≤ TargetRange(1). ReadPowerValue, AdjustPowerForItem and
    ''' BuildCommandFrame all read it.
    ''' </summary>
    Public TargetRange(1) As Integer   ' 240827-130108 保存上限和下限值
    ''' <summary>
    ''' Indexed by the row codes 0–4 used throughout: three power levels, then narrow and wide
    ''' squelch. It is filled at the end of InitializeAutoTestForm, so status lines built before
    ''' that show empty names.
    ''' </summary>
    Public SortNames(4) As String    ' 240803-145601 功率类型
    ''' <summary>
    ''' RunAutoTestSequence passes DebugRecordIndex + 1, together with DebugRecords, to
    ''' AppStartup._ECE as the number of entries.
    ''' </summary>
    Public DebugRecordIndex As Integer      ' 240828-111401 总共保存几条记录了
    Public Const AUTO_TEST_ADJ_RECORD_CNT As Integer = 500
    ''' <summary>
    ''' The upper bound is AUTO_TEST_ADJ_RECORD_CNT, so the array holds 501 strings, indexes 0 to
    ''' 500.
    ''' </summary>
    Public DebugRecords(AUTO_TEST_ADJ_RECORD_CNT) As String

    ''' <summary>
    ''' StartRefreshTimer sets this to 0 right before enabling tmrAutoTest_0, so counting starts
    ''' fresh each time that timer starts.
    ''' </summary>
    Public TimerTickCount As Integer      ' 240731-120101 更新栅格的间隔计数
    Public Const AUTO_TEST_UPDATE_GRIE_WHEEL As Integer = 5
    ''' <summary>
    ''' Used in this module only as the argument to ResourceStrings._1119 that supplies the title of
    ''' every error MsgBox. The item loops use the literal bounds 0 to 69 instead.
    ''' </summary>
    Public Const AUTO_TEST_ITEM_TOTAL As Integer = 70
    ''' <summary>
    ''' ApplyDefaultTables addresses the buffer through this constant rather than ConfigBaseAddress,
    ''' so it works before LoadAllSettings has set that field. Both hold &amp;H66000.
    ''' </summary>
    Public Const ADDR_FIR_Config_Para As Integer = &H66000  ' 这要最主要, 指向Firmware内部的参数区 2024/8/14 下午 11:16:30
    ''' <summary>
    ''' StartAdjustTimer and StopAdjustTimer both reset this to 0, so each item's step count begins
    ''' at zero.
    ''' </summary>
    Public SweepStepIndex As Integer     ' 240801-081801 计时
    Public ElapsedSeconds As String       ' 240801-082401 临时保存时间值
    ''' <summary>
    ''' Cached test-set mode. EnterTransmitState, EnterReceiveState and EnterDuplexState skip their
    ''' TestSetController call when it already matches, and RestartTestSet sets it to 1. It starts
    ''' at 0, which matches none of 1, 2 and 3, so the first request always reaches the test set.
    ''' </summary>
    Public DeviceMode As Integer      ' 240718-173201 当前的操作模式      '0=空闲,1=接收,2=发射,3=双工
    ''' <summary>
    ''' Reset to 0 whenever DeviceMode changes or the test set restarts. This forces the next narrow
    ''' or wide receive request to be sent again, even with the same level text.
    ''' </summary>
    Public ReceiveMode As Integer      ' 240718-173209 接收模式           '1=窄带, 2=宽带, 0=未设置
    ''' <summary>
    ''' Level text last passed to a successful narrow or wide receive call. A different text,
    ''' compared case-insensitively, triggers a new test-set call.
    ''' </summary>
    Public LastSquelchSetting As String       ' 240718-173230 保存当前的状态的数值
    ''' <summary>
    ''' Cleared at each run start and set after the first non-zero frequency reading.
    ''' TestSetController._879 is therefore queried only until one reading succeeds in a run.
    ''' </summary>
    Public FrequencyRead As Boolean      ' 240718-173301 已读取过频率值
    ''' <summary>
    ''' Value from TestSetController._879, printed after dividing by 100000 with five decimals; for
    ''' example, 40012500 prints as 400.12500 MHz.
    ''' </summary>
    Public ReadFrequency As Integer      ' 240725-124301 读取的频率
    ''' <summary>
    ''' Added to the squelch frequency, or subtracted when FrequencySign is not "+", after that
    ''' frequency is scaled by 100000. RunAutoTestSequence sets it to 0 and the sign to "+" at every
    ''' start.
    ''' </summary>
    Public FrequencyOffset As Integer      ' 240725-125001 实时增加频率
    Public FrequencySign As String       ' 240725-125008 实时增加频率的方向
    ''' <summary>
    ''' The control arrays in this module are built from frmAutoTest's default-instance controls
    ''' when the module's fields are first initialized. They keep referring to the controls that
    ''' instance had at that moment.
    ''' </summary>
    Public ModeCheckBoxes() As CheckBox = {frmAutoTest.chkAutoTest_0, frmAutoTest.chkAutoTest_1,
                                    frmAutoTest.chkAutoTest_2, frmAutoTest.chkAutoTest_3,
                                    frmAutoTest.chkAutoTest_4, frmAutoTest.chkAutoTest_5,
                                    frmAutoTest.chkAutoTest_6
                                    }
    ''' <summary>
    ''' One checkbox per frequency column 0–69. Its Text supplies the whole-megahertz part of the
    ''' squelch frequency in BuildCommandFrame and AdjustSquelchForItem. Its Checked state mirrors
    ''' one bit of the bitmap at offset &amp;H8B0, which narrow and wide squelch share.
    ''' </summary>
    Public SquelchFreqCheckBoxes() As CheckBox = {frmAutoTest.chkAutoTest_Sql_Fre_0, frmAutoTest.chkAutoTest_Sql_Fre_1, frmAutoTest.chkAutoTest_Sql_Fre_2, frmAutoTest.chkAutoTest_Sql_Fre_3,
                                    frmAutoTest.chkAutoTest_Sql_Fre_4, frmAutoTest.chkAutoTest_Sql_Fre_5, frmAutoTest.chkAutoTest_Sql_Fre_6, frmAutoTest.chkAutoTest_Sql_Fre_7,
                                    frmAutoTest.chkAutoTest_Sql_Fre_8, frmAutoTest.chkAutoTest_Sql_Fre_9, frmAutoTest.chkAutoTest_Sql_Fre_10, frmAutoTest.chkAutoTest_Sql_Fre_11,
                                    frmAutoTest.chkAutoTest_Sql_Fre_12, frmAutoTest.chkAutoTest_Sql_Fre_13, frmAutoTest.chkAutoTest_Sql_Fre_14, frmAutoTest.chkAutoTest_Sql_Fre_15,
                                    frmAutoTest.chkAutoTest_Sql_Fre_16, frmAutoTest.chkAutoTest_Sql_Fre_17, frmAutoTest.chkAutoTest_Sql_Fre_18, frmAutoTest.chkAutoTest_Sql_Fre_19,
                                    frmAutoTest.chkAutoTest_Sql_Fre_20, frmAutoTest.chkAutoTest_Sql_Fre_21, frmAutoTest.chkAutoTest_Sql_Fre_22, frmAutoTest.chkAutoTest_Sql_Fre_23,
                                    frmAutoTest.chkAutoTest_Sql_Fre_24, frmAutoTest.chkAutoTest_Sql_Fre_25, frmAutoTest.chkAutoTest_Sql_Fre_26, frmAutoTest.chkAutoTest_Sql_Fre_27,
                                    frmAutoTest.chkAutoTest_Sql_Fre_28, frmAutoTest.chkAutoTest_Sql_Fre_29, frmAutoTest.chkAutoTest_Sql_Fre_30, frmAutoTest.chkAutoTest_Sql_Fre_31,
                                    frmAutoTest.chkAutoTest_Sql_Fre_32, frmAutoTest.chkAutoTest_Sql_Fre_33, frmAutoTest.chkAutoTest_Sql_Fre_34, frmAutoTest.chkAutoTest_Sql_Fre_35,
                                    frmAutoTest.chkAutoTest_Sql_Fre_36, frmAutoTest.chkAutoTest_Sql_Fre_37, frmAutoTest.chkAutoTest_Sql_Fre_38, frmAutoTest.chkAutoTest_Sql_Fre_39,
                                    frmAutoTest.chkAutoTest_Sql_Fre_40, frmAutoTest.chkAutoTest_Sql_Fre_41, frmAutoTest.chkAutoTest_Sql_Fre_42, frmAutoTest.chkAutoTest_Sql_Fre_43,
                                    frmAutoTest.chkAutoTest_Sql_Fre_44, frmAutoTest.chkAutoTest_Sql_Fre_45, frmAutoTest.chkAutoTest_Sql_Fre_46, frmAutoTest.chkAutoTest_Sql_Fre_47,
                                    frmAutoTest.chkAutoTest_Sql_Fre_48, frmAutoTest.chkAutoTest_Sql_Fre_49, frmAutoTest.chkAutoTest_Sql_Fre_50, frmAutoTest.chkAutoTest_Sql_Fre_51,
                                    frmAutoTest.chkAutoTest_Sql_Fre_52, frmAutoTest.chkAutoTest_Sql_Fre_53, frmAutoTest.chkAutoTest_Sql_Fre_54, frmAutoTest.chkAutoTest_Sql_Fre_55,
                                    frmAutoTest.chkAutoTest_Sql_Fre_56, frmAutoTest.chkAutoTest_Sql_Fre_57, frmAutoTest.chkAutoTest_Sql_Fre_58, frmAutoTest.chkAutoTest_Sql_Fre_59,
                                    frmAutoTest.chkAutoTest_Sql_Fre_60, frmAutoTest.chkAutoTest_Sql_Fre_61, frmAutoTest.chkAutoTest_Sql_Fre_62, frmAutoTest.chkAutoTest_Sql_Fre_63,
                                    frmAutoTest.chkAutoTest_Sql_Fre_64, frmAutoTest.chkAutoTest_Sql_Fre_65, frmAutoTest.chkAutoTest_Sql_Fre_66, frmAutoTest.chkAutoTest_Sql_Fre_67,
                                    frmAutoTest.chkAutoTest_Sql_Fre_68, frmAutoTest.chkAutoTest_Sql_Fre_69
                                    }
    ''' <summary>
    ''' Laid out so that index 100 × row + column addresses power row 0, 1 or 2 at columns 0–69. It
    ''' has 270 entries: positions 70–99 and 170–199 repeat the last control of the row before them.
    ''' Each index matches one bit of the bitmap at offset &amp;H8C0 that IsPowerItemEnabled reads.
    ''' </summary>
    Public PowerCheckBoxes() As CheckBox = {frmAutoTest.chkAutoTest_Power_0, frmAutoTest.chkAutoTest_Power_1, frmAutoTest.chkAutoTest_Power_2, frmAutoTest.chkAutoTest_Power_3,
                                    frmAutoTest.chkAutoTest_Power_4, frmAutoTest.chkAutoTest_Power_5, frmAutoTest.chkAutoTest_Power_6, frmAutoTest.chkAutoTest_Power_7,
                                    frmAutoTest.chkAutoTest_Power_8, frmAutoTest.chkAutoTest_Power_9, frmAutoTest.chkAutoTest_Power_10, frmAutoTest.chkAutoTest_Power_11,
                                    frmAutoTest.chkAutoTest_Power_12, frmAutoTest.chkAutoTest_Power_13, frmAutoTest.chkAutoTest_Power_14, frmAutoTest.chkAutoTest_Power_15,
                                    frmAutoTest.chkAutoTest_Power_16, frmAutoTest.chkAutoTest_Power_17, frmAutoTest.chkAutoTest_Power_18, frmAutoTest.chkAutoTest_Power_19,
                                    frmAutoTest.chkAutoTest_Power_20, frmAutoTest.chkAutoTest_Power_21, frmAutoTest.chkAutoTest_Power_22, frmAutoTest.chkAutoTest_Power_23,
                                    frmAutoTest.chkAutoTest_Power_24, frmAutoTest.chkAutoTest_Power_25, frmAutoTest.chkAutoTest_Power_26, frmAutoTest.chkAutoTest_Power_27,
                                    frmAutoTest.chkAutoTest_Power_28, frmAutoTest.chkAutoTest_Power_29, frmAutoTest.chkAutoTest_Power_30, frmAutoTest.chkAutoTest_Power_31,
                                    frmAutoTest.chkAutoTest_Power_32, frmAutoTest.chkAutoTest_Power_33, frmAutoTest.chkAutoTest_Power_34, frmAutoTest.chkAutoTest_Power_35,
                                    frmAutoTest.chkAutoTest_Power_36, frmAutoTest.chkAutoTest_Power_37, frmAutoTest.chkAutoTest_Power_38, frmAutoTest.chkAutoTest_Power_39,
                                    frmAutoTest.chkAutoTest_Power_40, frmAutoTest.chkAutoTest_Power_41, frmAutoTest.chkAutoTest_Power_42, frmAutoTest.chkAutoTest_Power_43,
                                    frmAutoTest.chkAutoTest_Power_44, frmAutoTest.chkAutoTest_Power_45, frmAutoTest.chkAutoTest_Power_46, frmAutoTest.chkAutoTest_Power_47,
                                    frmAutoTest.chkAutoTest_Power_48, frmAutoTest.chkAutoTest_Power_49, frmAutoTest.chkAutoTest_Power_50, frmAutoTest.chkAutoTest_Power_51,
                                    frmAutoTest.chkAutoTest_Power_52, frmAutoTest.chkAutoTest_Power_53, frmAutoTest.chkAutoTest_Power_54, frmAutoTest.chkAutoTest_Power_55,
                                    frmAutoTest.chkAutoTest_Power_56, frmAutoTest.chkAutoTest_Power_57, frmAutoTest.chkAutoTest_Power_58, frmAutoTest.chkAutoTest_Power_59,
                                    frmAutoTest.chkAutoTest_Power_60, frmAutoTest.chkAutoTest_Power_61, frmAutoTest.chkAutoTest_Power_62, frmAutoTest.chkAutoTest_Power_63,
                                    frmAutoTest.chkAutoTest_Power_64, frmAutoTest.chkAutoTest_Power_65, frmAutoTest.chkAutoTest_Power_66, frmAutoTest.chkAutoTest_Power_67,
                                    frmAutoTest.chkAutoTest_Power_68, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
                                    frmAutoTest.chkAutoTest_Power_100, frmAutoTest.chkAutoTest_Power_101, frmAutoTest.chkAutoTest_Power_102, frmAutoTest.chkAutoTest_Power_103,
                                    frmAutoTest.chkAutoTest_Power_104, frmAutoTest.chkAutoTest_Power_105, frmAutoTest.chkAutoTest_Power_106, frmAutoTest.chkAutoTest_Power_107,
                                    frmAutoTest.chkAutoTest_Power_108, frmAutoTest.chkAutoTest_Power_109, frmAutoTest.chkAutoTest_Power_110, frmAutoTest.chkAutoTest_Power_111,
                                    frmAutoTest.chkAutoTest_Power_112, frmAutoTest.chkAutoTest_Power_113, frmAutoTest.chkAutoTest_Power_114, frmAutoTest.chkAutoTest_Power_115,
                                    frmAutoTest.chkAutoTest_Power_116, frmAutoTest.chkAutoTest_Power_117, frmAutoTest.chkAutoTest_Power_118, frmAutoTest.chkAutoTest_Power_119,
                                    frmAutoTest.chkAutoTest_Power_120, frmAutoTest.chkAutoTest_Power_121, frmAutoTest.chkAutoTest_Power_122, frmAutoTest.chkAutoTest_Power_123,
                                    frmAutoTest.chkAutoTest_Power_124, frmAutoTest.chkAutoTest_Power_125, frmAutoTest.chkAutoTest_Power_126, frmAutoTest.chkAutoTest_Power_127,
                                    frmAutoTest.chkAutoTest_Power_128, frmAutoTest.chkAutoTest_Power_129, frmAutoTest.chkAutoTest_Power_130, frmAutoTest.chkAutoTest_Power_131,
                                    frmAutoTest.chkAutoTest_Power_132, frmAutoTest.chkAutoTest_Power_133, frmAutoTest.chkAutoTest_Power_134, frmAutoTest.chkAutoTest_Power_135,
                                    frmAutoTest.chkAutoTest_Power_136, frmAutoTest.chkAutoTest_Power_137, frmAutoTest.chkAutoTest_Power_138, frmAutoTest.chkAutoTest_Power_139,
                                    frmAutoTest.chkAutoTest_Power_140, frmAutoTest.chkAutoTest_Power_141, frmAutoTest.chkAutoTest_Power_142, frmAutoTest.chkAutoTest_Power_143,
                                    frmAutoTest.chkAutoTest_Power_144, frmAutoTest.chkAutoTest_Power_145, frmAutoTest.chkAutoTest_Power_146, frmAutoTest.chkAutoTest_Power_147,
                                    frmAutoTest.chkAutoTest_Power_148, frmAutoTest.chkAutoTest_Power_149, frmAutoTest.chkAutoTest_Power_150, frmAutoTest.chkAutoTest_Power_151,
                                    frmAutoTest.chkAutoTest_Power_152, frmAutoTest.chkAutoTest_Power_153, frmAutoTest.chkAutoTest_Power_154, frmAutoTest.chkAutoTest_Power_155,
                                    frmAutoTest.chkAutoTest_Power_156, frmAutoTest.chkAutoTest_Power_157, frmAutoTest.chkAutoTest_Power_158, frmAutoTest.chkAutoTest_Power_159,
                                    frmAutoTest.chkAutoTest_Power_160, frmAutoTest.chkAutoTest_Power_161, frmAutoTest.chkAutoTest_Power_162, frmAutoTest.chkAutoTest_Power_163,
                                    frmAutoTest.chkAutoTest_Power_164, frmAutoTest.chkAutoTest_Power_165, frmAutoTest.chkAutoTest_Power_166, frmAutoTest.chkAutoTest_Power_167,
                                    frmAutoTest.chkAutoTest_Power_168, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
                                    frmAutoTest.chkAutoTest_Power_200, frmAutoTest.chkAutoTest_Power_201, frmAutoTest.chkAutoTest_Power_202, frmAutoTest.chkAutoTest_Power_203,
                                    frmAutoTest.chkAutoTest_Power_204, frmAutoTest.chkAutoTest_Power_205, frmAutoTest.chkAutoTest_Power_206, frmAutoTest.chkAutoTest_Power_207,
                                    frmAutoTest.chkAutoTest_Power_208, frmAutoTest.chkAutoTest_Power_209, frmAutoTest.chkAutoTest_Power_210, frmAutoTest.chkAutoTest_Power_211,
                                    frmAutoTest.chkAutoTest_Power_212, frmAutoTest.chkAutoTest_Power_213, frmAutoTest.chkAutoTest_Power_214, frmAutoTest.chkAutoTest_Power_215,
                                    frmAutoTest.chkAutoTest_Power_216, frmAutoTest.chkAutoTest_Power_217, frmAutoTest.chkAutoTest_Power_218, frmAutoTest.chkAutoTest_Power_219,
                                    frmAutoTest.chkAutoTest_Power_220, frmAutoTest.chkAutoTest_Power_221, frmAutoTest.chkAutoTest_Power_222, frmAutoTest.chkAutoTest_Power_223,
                                    frmAutoTest.chkAutoTest_Power_224, frmAutoTest.chkAutoTest_Power_225, frmAutoTest.chkAutoTest_Power_226, frmAutoTest.chkAutoTest_Power_227,
                                    frmAutoTest.chkAutoTest_Power_228, frmAutoTest.chkAutoTest_Power_229, frmAutoTest.chkAutoTest_Power_230, frmAutoTest.chkAutoTest_Power_231,
                                    frmAutoTest.chkAutoTest_Power_232, frmAutoTest.chkAutoTest_Power_233, frmAutoTest.chkAutoTest_Power_234, frmAutoTest.chkAutoTest_Power_235,
                                    frmAutoTest.chkAutoTest_Power_236, frmAutoTest.chkAutoTest_Power_237, frmAutoTest.chkAutoTest_Power_238, frmAutoTest.chkAutoTest_Power_239,
                                    frmAutoTest.chkAutoTest_Power_240, frmAutoTest.chkAutoTest_Power_241, frmAutoTest.chkAutoTest_Power_242, frmAutoTest.chkAutoTest_Power_243,
                                    frmAutoTest.chkAutoTest_Power_244, frmAutoTest.chkAutoTest_Power_245, frmAutoTest.chkAutoTest_Power_246, frmAutoTest.chkAutoTest_Power_247,
                                    frmAutoTest.chkAutoTest_Power_248, frmAutoTest.chkAutoTest_Power_249, frmAutoTest.chkAutoTest_Power_250, frmAutoTest.chkAutoTest_Power_251,
                                    frmAutoTest.chkAutoTest_Power_252, frmAutoTest.chkAutoTest_Power_253, frmAutoTest.chkAutoTest_Power_254, frmAutoTest.chkAutoTest_Power_255,
                                    frmAutoTest.chkAutoTest_Power_256, frmAutoTest.chkAutoTest_Power_257, frmAutoTest.chkAutoTest_Power_258, frmAutoTest.chkAutoTest_Power_259,
                                    frmAutoTest.chkAutoTest_Power_260, frmAutoTest.chkAutoTest_Power_261, frmAutoTest.chkAutoTest_Power_262, frmAutoTest.chkAutoTest_Power_263,
                                    frmAutoTest.chkAutoTest_Power_264, frmAutoTest.chkAutoTest_Power_265, frmAutoTest.chkAutoTest_Power_266, frmAutoTest.chkAutoTest_Power_267,
                                    frmAutoTest.chkAutoTest_Power_268, frmAutoTest.chkAutoTest_Power_269
                                    }
    ''' <summary>
    ''' Holds 273 entries, indexes 0–272, using the same 100 × row + column scheme. Entry n shows in
    ''' watts the 16-bit word at ConfigBaseAddress + &amp;H400 + n × 4.
    ''' </summary>
    Public PowerMinComboBoxes() As ComboBox = {frmAutoTest.cboAutoTest_Power_Min_0, frmAutoTest.cboAutoTest_Power_Min_1, frmAutoTest.cboAutoTest_Power_Min_2, frmAutoTest.cboAutoTest_Power_Min_3,
                                    frmAutoTest.cboAutoTest_Power_Min_4, frmAutoTest.cboAutoTest_Power_Min_5, frmAutoTest.cboAutoTest_Power_Min_6, frmAutoTest.cboAutoTest_Power_Min_7,
                                    frmAutoTest.cboAutoTest_Power_Min_8, frmAutoTest.cboAutoTest_Power_Min_9, frmAutoTest.cboAutoTest_Power_Min_10, frmAutoTest.cboAutoTest_Power_Min_11,
                                    frmAutoTest.cboAutoTest_Power_Min_12, frmAutoTest.cboAutoTest_Power_Min_13, frmAutoTest.cboAutoTest_Power_Min_14, frmAutoTest.cboAutoTest_Power_Min_15,
                                    frmAutoTest.cboAutoTest_Power_Min_16, frmAutoTest.cboAutoTest_Power_Min_17, frmAutoTest.cboAutoTest_Power_Min_18, frmAutoTest.cboAutoTest_Power_Min_19,
                                    frmAutoTest.cboAutoTest_Power_Min_20, frmAutoTest.cboAutoTest_Power_Min_21, frmAutoTest.cboAutoTest_Power_Min_22, frmAutoTest.cboAutoTest_Power_Min_23,
                                    frmAutoTest.cboAutoTest_Power_Min_24, frmAutoTest.cboAutoTest_Power_Min_25, frmAutoTest.cboAutoTest_Power_Min_26, frmAutoTest.cboAutoTest_Power_Min_27,
                                    frmAutoTest.cboAutoTest_Power_Min_28, frmAutoTest.cboAutoTest_Power_Min_29, frmAutoTest.cboAutoTest_Power_Min_30, frmAutoTest.cboAutoTest_Power_Min_31,
                                    frmAutoTest.cboAutoTest_Power_Min_32, frmAutoTest.cboAutoTest_Power_Min_33, frmAutoTest.cboAutoTest_Power_Min_34, frmAutoTest.cboAutoTest_Power_Min_35,
                                    frmAutoTest.cboAutoTest_Power_Min_36, frmAutoTest.cboAutoTest_Power_Min_37, frmAutoTest.cboAutoTest_Power_Min_38, frmAutoTest.cboAutoTest_Power_Min_39,
                                    frmAutoTest.cboAutoTest_Power_Min_40, frmAutoTest.cboAutoTest_Power_Min_41, frmAutoTest.cboAutoTest_Power_Min_42, frmAutoTest.cboAutoTest_Power_Min_43,
                                    frmAutoTest.cboAutoTest_Power_Min_44, frmAutoTest.cboAutoTest_Power_Min_45, frmAutoTest.cboAutoTest_Power_Min_46, frmAutoTest.cboAutoTest_Power_Min_47,
                                    frmAutoTest.cboAutoTest_Power_Min_48, frmAutoTest.cboAutoTest_Power_Min_49, frmAutoTest.cboAutoTest_Power_Min_50, frmAutoTest.cboAutoTest_Power_Min_51,
                                    frmAutoTest.cboAutoTest_Power_Min_52, frmAutoTest.cboAutoTest_Power_Min_53, frmAutoTest.cboAutoTest_Power_Min_54, frmAutoTest.cboAutoTest_Power_Min_55,
                                    frmAutoTest.cboAutoTest_Power_Min_56, frmAutoTest.cboAutoTest_Power_Min_57, frmAutoTest.cboAutoTest_Power_Min_58, frmAutoTest.cboAutoTest_Power_Min_59,
                                    frmAutoTest.cboAutoTest_Power_Min_60, frmAutoTest.cboAutoTest_Power_Min_61, frmAutoTest.cboAutoTest_Power_Min_62, frmAutoTest.cboAutoTest_Power_Min_63,
                                    frmAutoTest.cboAutoTest_Power_Min_64, frmAutoTest.cboAutoTest_Power_Min_65, frmAutoTest.cboAutoTest_Power_Min_66, frmAutoTest.cboAutoTest_Power_Min_67,
                                    frmAutoTest.cboAutoTest_Power_Min_68, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
                                    frmAutoTest.cboAutoTest_Power_Min_100, frmAutoTest.cboAutoTest_Power_Min_101, frmAutoTest.cboAutoTest_Power_Min_102, frmAutoTest.cboAutoTest_Power_Min_103,
                                    frmAutoTest.cboAutoTest_Power_Min_104, frmAutoTest.cboAutoTest_Power_Min_105, frmAutoTest.cboAutoTest_Power_Min_106, frmAutoTest.cboAutoTest_Power_Min_107,
                                    frmAutoTest.cboAutoTest_Power_Min_108, frmAutoTest.cboAutoTest_Power_Min_109, frmAutoTest.cboAutoTest_Power_Min_110, frmAutoTest.cboAutoTest_Power_Min_111,
                                    frmAutoTest.cboAutoTest_Power_Min_112, frmAutoTest.cboAutoTest_Power_Min_113, frmAutoTest.cboAutoTest_Power_Min_114, frmAutoTest.cboAutoTest_Power_Min_115,
                                    frmAutoTest.cboAutoTest_Power_Min_116, frmAutoTest.cboAutoTest_Power_Min_117, frmAutoTest.cboAutoTest_Power_Min_118, frmAutoTest.cboAutoTest_Power_Min_119,
                                    frmAutoTest.cboAutoTest_Power_Min_120, frmAutoTest.cboAutoTest_Power_Min_121, frmAutoTest.cboAutoTest_Power_Min_122, frmAutoTest.cboAutoTest_Power_Min_123,
                                    frmAutoTest.cboAutoTest_Power_Min_124, frmAutoTest.cboAutoTest_Power_Min_125, frmAutoTest.cboAutoTest_Power_Min_126, frmAutoTest.cboAutoTest_Power_Min_127,
                                    frmAutoTest.cboAutoTest_Power_Min_128, frmAutoTest.cboAutoTest_Power_Min_129, frmAutoTest.cboAutoTest_Power_Min_130, frmAutoTest.cboAutoTest_Power_Min_131,
                                    frmAutoTest.cboAutoTest_Power_Min_132, frmAutoTest.cboAutoTest_Power_Min_133, frmAutoTest.cboAutoTest_Power_Min_134, frmAutoTest.cboAutoTest_Power_Min_135,
                                    frmAutoTest.cboAutoTest_Power_Min_136, frmAutoTest.cboAutoTest_Power_Min_137, frmAutoTest.cboAutoTest_Power_Min_138, frmAutoTest.cboAutoTest_Power_Min_139,
                                    frmAutoTest.cboAutoTest_Power_Min_140, frmAutoTest.cboAutoTest_Power_Min_141, frmAutoTest.cboAutoTest_Power_Min_142, frmAutoTest.cboAutoTest_Power_Min_143,
                                    frmAutoTest.cboAutoTest_Power_Min_144, frmAutoTest.cboAutoTest_Power_Min_145, frmAutoTest.cboAutoTest_Power_Min_146, frmAutoTest.cboAutoTest_Power_Min_147,
                                    frmAutoTest.cboAutoTest_Power_Min_148, frmAutoTest.cboAutoTest_Power_Min_149, frmAutoTest.cboAutoTest_Power_Min_150, frmAutoTest.cboAutoTest_Power_Min_151,
                                    frmAutoTest.cboAutoTest_Power_Min_152, frmAutoTest.cboAutoTest_Power_Min_153, frmAutoTest.cboAutoTest_Power_Min_154, frmAutoTest.cboAutoTest_Power_Min_155,
                                    frmAutoTest.cboAutoTest_Power_Min_156, frmAutoTest.cboAutoTest_Power_Min_157, frmAutoTest.cboAutoTest_Power_Min_158, frmAutoTest.cboAutoTest_Power_Min_159,
                                    frmAutoTest.cboAutoTest_Power_Min_160, frmAutoTest.cboAutoTest_Power_Min_161, frmAutoTest.cboAutoTest_Power_Min_162, frmAutoTest.cboAutoTest_Power_Min_163,
                                    frmAutoTest.cboAutoTest_Power_Min_164, frmAutoTest.cboAutoTest_Power_Min_165, frmAutoTest.cboAutoTest_Power_Min_166, frmAutoTest.cboAutoTest_Power_Min_167,
                                    frmAutoTest.cboAutoTest_Power_Min_168, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
                                    frmAutoTest.cboAutoTest_Power_Min_200, frmAutoTest.cboAutoTest_Power_Min_201, frmAutoTest.cboAutoTest_Power_Min_202, frmAutoTest.cboAutoTest_Power_Min_203,
                                    frmAutoTest.cboAutoTest_Power_Min_204, frmAutoTest.cboAutoTest_Power_Min_205, frmAutoTest.cboAutoTest_Power_Min_206, frmAutoTest.cboAutoTest_Power_Min_207,
                                    frmAutoTest.cboAutoTest_Power_Min_208, frmAutoTest.cboAutoTest_Power_Min_209, frmAutoTest.cboAutoTest_Power_Min_210, frmAutoTest.cboAutoTest_Power_Min_211,
                                    frmAutoTest.cboAutoTest_Power_Min_212, frmAutoTest.cboAutoTest_Power_Min_213, frmAutoTest.cboAutoTest_Power_Min_214, frmAutoTest.cboAutoTest_Power_Min_215,
                                    frmAutoTest.cboAutoTest_Power_Min_216, frmAutoTest.cboAutoTest_Power_Min_217, frmAutoTest.cboAutoTest_Power_Min_218, frmAutoTest.cboAutoTest_Power_Min_219,
                                    frmAutoTest.cboAutoTest_Power_Min_220, frmAutoTest.cboAutoTest_Power_Min_221, frmAutoTest.cboAutoTest_Power_Min_222, frmAutoTest.cboAutoTest_Power_Min_223,
                                    frmAutoTest.cboAutoTest_Power_Min_224, frmAutoTest.cboAutoTest_Power_Min_225, frmAutoTest.cboAutoTest_Power_Min_226, frmAutoTest.cboAutoTest_Power_Min_227,
                                    frmAutoTest.cboAutoTest_Power_Min_228, frmAutoTest.cboAutoTest_Power_Min_229, frmAutoTest.cboAutoTest_Power_Min_230, frmAutoTest.cboAutoTest_Power_Min_231,
                                    frmAutoTest.cboAutoTest_Power_Min_232, frmAutoTest.cboAutoTest_Power_Min_233, frmAutoTest.cboAutoTest_Power_Min_234, frmAutoTest.cboAutoTest_Power_Min_235,
                                    frmAutoTest.cboAutoTest_Power_Min_236, frmAutoTest.cboAutoTest_Power_Min_237, frmAutoTest.cboAutoTest_Power_Min_238, frmAutoTest.cboAutoTest_Power_Min_239,
                                    frmAutoTest.cboAutoTest_Power_Min_240, frmAutoTest.cboAutoTest_Power_Min_241, frmAutoTest.cboAutoTest_Power_Min_242, frmAutoTest.cboAutoTest_Power_Min_243,
                                    frmAutoTest.cboAutoTest_Power_Min_244, frmAutoTest.cboAutoTest_Power_Min_245, frmAutoTest.cboAutoTest_Power_Min_246, frmAutoTest.cboAutoTest_Power_Min_247,
                                    frmAutoTest.cboAutoTest_Power_Min_248, frmAutoTest.cboAutoTest_Power_Min_249, frmAutoTest.cboAutoTest_Power_Min_250, frmAutoTest.cboAutoTest_Power_Min_251,
                                    frmAutoTest.cboAutoTest_Power_Min_252, frmAutoTest.cboAutoTest_Power_Min_253, frmAutoTest.cboAutoTest_Power_Min_254, frmAutoTest.cboAutoTest_Power_Min_255,
                                    frmAutoTest.cboAutoTest_Power_Min_256, frmAutoTest.cboAutoTest_Power_Min_257, frmAutoTest.cboAutoTest_Power_Min_258, frmAutoTest.cboAutoTest_Power_Min_259,
                                    frmAutoTest.cboAutoTest_Power_Min_260, frmAutoTest.cboAutoTest_Power_Min_261, frmAutoTest.cboAutoTest_Power_Min_262, frmAutoTest.cboAutoTest_Power_Min_263,
                                    frmAutoTest.cboAutoTest_Power_Min_264, frmAutoTest.cboAutoTest_Power_Min_265, frmAutoTest.cboAutoTest_Power_Min_266, frmAutoTest.cboAutoTest_Power_Min_267,
                                    frmAutoTest.cboAutoTest_Power_Min_268, frmAutoTest.cboAutoTest_Power_Min_269, frmAutoTest.cboAutoTest_Power_Min_270, frmAutoTest.cboAutoTest_Power_Min_271,
                                    frmAutoTest.cboAutoTest_Power_Min_272
                                    }
    ''' <summary>
    ''' Same layout as PowerMinComboBoxes. Each entry is paired with the word two bytes later, at
    ''' &amp;H400 + n × 4 + 2.
    ''' </summary>
    Public PowerMaxComboBoxes() As ComboBox = {frmAutoTest.cboAutoTest_Power_Max_0, frmAutoTest.cboAutoTest_Power_Max_1, frmAutoTest.cboAutoTest_Power_Max_2, frmAutoTest.cboAutoTest_Power_Max_3,
                                    frmAutoTest.cboAutoTest_Power_Max_4, frmAutoTest.cboAutoTest_Power_Max_5, frmAutoTest.cboAutoTest_Power_Max_6, frmAutoTest.cboAutoTest_Power_Max_7,
                                    frmAutoTest.cboAutoTest_Power_Max_8, frmAutoTest.cboAutoTest_Power_Max_9, frmAutoTest.cboAutoTest_Power_Max_10, frmAutoTest.cboAutoTest_Power_Max_11,
                                    frmAutoTest.cboAutoTest_Power_Max_12, frmAutoTest.cboAutoTest_Power_Max_13, frmAutoTest.cboAutoTest_Power_Max_14, frmAutoTest.cboAutoTest_Power_Max_15,
                                    frmAutoTest.cboAutoTest_Power_Max_16, frmAutoTest.cboAutoTest_Power_Max_17, frmAutoTest.cboAutoTest_Power_Max_18, frmAutoTest.cboAutoTest_Power_Max_19,
                                    frmAutoTest.cboAutoTest_Power_Max_20, frmAutoTest.cboAutoTest_Power_Max_21, frmAutoTest.cboAutoTest_Power_Max_22, frmAutoTest.cboAutoTest_Power_Max_23,
                                    frmAutoTest.cboAutoTest_Power_Max_24, frmAutoTest.cboAutoTest_Power_Max_25, frmAutoTest.cboAutoTest_Power_Max_26, frmAutoTest.cboAutoTest_Power_Max_27,
                                    frmAutoTest.cboAutoTest_Power_Max_28, frmAutoTest.cboAutoTest_Power_Max_29, frmAutoTest.cboAutoTest_Power_Max_30, frmAutoTest.cboAutoTest_Power_Max_31,
                                    frmAutoTest.cboAutoTest_Power_Max_32, frmAutoTest.cboAutoTest_Power_Max_33, frmAutoTest.cboAutoTest_Power_Max_34, frmAutoTest.cboAutoTest_Power_Max_35,
                                    frmAutoTest.cboAutoTest_Power_Max_36, frmAutoTest.cboAutoTest_Power_Max_37, frmAutoTest.cboAutoTest_Power_Max_38, frmAutoTest.cboAutoTest_Power_Max_39,
                                    frmAutoTest.cboAutoTest_Power_Max_40, frmAutoTest.cboAutoTest_Power_Max_41, frmAutoTest.cboAutoTest_Power_Max_42, frmAutoTest.cboAutoTest_Power_Max_43,
                                    frmAutoTest.cboAutoTest_Power_Max_44, frmAutoTest.cboAutoTest_Power_Max_45, frmAutoTest.cboAutoTest_Power_Max_46, frmAutoTest.cboAutoTest_Power_Max_47,
                                    frmAutoTest.cboAutoTest_Power_Max_48, frmAutoTest.cboAutoTest_Power_Max_49, frmAutoTest.cboAutoTest_Power_Max_50, frmAutoTest.cboAutoTest_Power_Max_51,
                                    frmAutoTest.cboAutoTest_Power_Max_52, frmAutoTest.cboAutoTest_Power_Max_53, frmAutoTest.cboAutoTest_Power_Max_54, frmAutoTest.cboAutoTest_Power_Max_55,
                                    frmAutoTest.cboAutoTest_Power_Max_56, frmAutoTest.cboAutoTest_Power_Max_57, frmAutoTest.cboAutoTest_Power_Max_58, frmAutoTest.cboAutoTest_Power_Max_59,
                                    frmAutoTest.cboAutoTest_Power_Max_60, frmAutoTest.cboAutoTest_Power_Max_61, frmAutoTest.cboAutoTest_Power_Max_62, frmAutoTest.cboAutoTest_Power_Max_63,
                                    frmAutoTest.cboAutoTest_Power_Max_64, frmAutoTest.cboAutoTest_Power_Max_65, frmAutoTest.cboAutoTest_Power_Max_66, frmAutoTest.cboAutoTest_Power_Max_67,
                                    frmAutoTest.cboAutoTest_Power_Max_68, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
                                    frmAutoTest.cboAutoTest_Power_Max_100, frmAutoTest.cboAutoTest_Power_Max_101, frmAutoTest.cboAutoTest_Power_Max_102, frmAutoTest.cboAutoTest_Power_Max_103,
                                    frmAutoTest.cboAutoTest_Power_Max_104, frmAutoTest.cboAutoTest_Power_Max_105, frmAutoTest.cboAutoTest_Power_Max_106, frmAutoTest.cboAutoTest_Power_Max_107,
                                    frmAutoTest.cboAutoTest_Power_Max_108, frmAutoTest.cboAutoTest_Power_Max_109, frmAutoTest.cboAutoTest_Power_Max_110, frmAutoTest.cboAutoTest_Power_Max_111,
                                    frmAutoTest.cboAutoTest_Power_Max_112, frmAutoTest.cboAutoTest_Power_Max_113, frmAutoTest.cboAutoTest_Power_Max_114, frmAutoTest.cboAutoTest_Power_Max_115,
                                    frmAutoTest.cboAutoTest_Power_Max_116, frmAutoTest.cboAutoTest_Power_Max_117, frmAutoTest.cboAutoTest_Power_Max_118, frmAutoTest.cboAutoTest_Power_Max_119,
                                    frmAutoTest.cboAutoTest_Power_Max_120, frmAutoTest.cboAutoTest_Power_Max_121, frmAutoTest.cboAutoTest_Power_Max_122, frmAutoTest.cboAutoTest_Power_Max_123,
                                    frmAutoTest.cboAutoTest_Power_Max_124, frmAutoTest.cboAutoTest_Power_Max_125, frmAutoTest.cboAutoTest_Power_Max_126, frmAutoTest.cboAutoTest_Power_Max_127,
                                    frmAutoTest.cboAutoTest_Power_Max_128, frmAutoTest.cboAutoTest_Power_Max_129, frmAutoTest.cboAutoTest_Power_Max_130, frmAutoTest.cboAutoTest_Power_Max_131,
                                    frmAutoTest.cboAutoTest_Power_Max_132, frmAutoTest.cboAutoTest_Power_Max_133, frmAutoTest.cboAutoTest_Power_Max_134, frmAutoTest.cboAutoTest_Power_Max_135,
                                    frmAutoTest.cboAutoTest_Power_Max_136, frmAutoTest.cboAutoTest_Power_Max_137, frmAutoTest.cboAutoTest_Power_Max_138, frmAutoTest.cboAutoTest_Power_Max_139,
                                    frmAutoTest.cboAutoTest_Power_Max_140, frmAutoTest.cboAutoTest_Power_Max_141, frmAutoTest.cboAutoTest_Power_Max_142, frmAutoTest.cboAutoTest_Power_Max_143,
                                    frmAutoTest.cboAutoTest_Power_Max_144, frmAutoTest.cboAutoTest_Power_Max_145, frmAutoTest.cboAutoTest_Power_Max_146, frmAutoTest.cboAutoTest_Power_Max_147,
                                    frmAutoTest.cboAutoTest_Power_Max_148, frmAutoTest.cboAutoTest_Power_Max_149, frmAutoTest.cboAutoTest_Power_Max_150, frmAutoTest.cboAutoTest_Power_Max_151,
                                    frmAutoTest.cboAutoTest_Power_Max_152, frmAutoTest.cboAutoTest_Power_Max_153, frmAutoTest.cboAutoTest_Power_Max_154, frmAutoTest.cboAutoTest_Power_Max_155,
                                    frmAutoTest.cboAutoTest_Power_Max_156, frmAutoTest.cboAutoTest_Power_Max_157, frmAutoTest.cboAutoTest_Power_Max_158, frmAutoTest.cboAutoTest_Power_Max_159,
                                    frmAutoTest.cboAutoTest_Power_Max_160, frmAutoTest.cboAutoTest_Power_Max_161, frmAutoTest.cboAutoTest_Power_Max_162, frmAutoTest.cboAutoTest_Power_Max_163,
                                    frmAutoTest.cboAutoTest_Power_Max_164, frmAutoTest.cboAutoTest_Power_Max_165, frmAutoTest.cboAutoTest_Power_Max_166, frmAutoTest.cboAutoTest_Power_Max_167,
                                    frmAutoTest.cboAutoTest_Power_Max_168, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
                                    frmAutoTest.cboAutoTest_Power_Max_200, frmAutoTest.cboAutoTest_Power_Max_201, frmAutoTest.cboAutoTest_Power_Max_202, frmAutoTest.cboAutoTest_Power_Max_203,
                                    frmAutoTest.cboAutoTest_Power_Max_204, frmAutoTest.cboAutoTest_Power_Max_205, frmAutoTest.cboAutoTest_Power_Max_206, frmAutoTest.cboAutoTest_Power_Max_207,
                                    frmAutoTest.cboAutoTest_Power_Max_208, frmAutoTest.cboAutoTest_Power_Max_209, frmAutoTest.cboAutoTest_Power_Max_210, frmAutoTest.cboAutoTest_Power_Max_211,
                                    frmAutoTest.cboAutoTest_Power_Max_212, frmAutoTest.cboAutoTest_Power_Max_213, frmAutoTest.cboAutoTest_Power_Max_214, frmAutoTest.cboAutoTest_Power_Max_215,
                                    frmAutoTest.cboAutoTest_Power_Max_216, frmAutoTest.cboAutoTest_Power_Max_217, frmAutoTest.cboAutoTest_Power_Max_218, frmAutoTest.cboAutoTest_Power_Max_219,
                                    frmAutoTest.cboAutoTest_Power_Max_220, frmAutoTest.cboAutoTest_Power_Max_221, frmAutoTest.cboAutoTest_Power_Max_222, frmAutoTest.cboAutoTest_Power_Max_223,
                                    frmAutoTest.cboAutoTest_Power_Max_224, frmAutoTest.cboAutoTest_Power_Max_225, frmAutoTest.cboAutoTest_Power_Max_226, frmAutoTest.cboAutoTest_Power_Max_227,
                                    frmAutoTest.cboAutoTest_Power_Max_228, frmAutoTest.cboAutoTest_Power_Max_229, frmAutoTest.cboAutoTest_Power_Max_230, frmAutoTest.cboAutoTest_Power_Max_231,
                                    frmAutoTest.cboAutoTest_Power_Max_232, frmAutoTest.cboAutoTest_Power_Max_233, frmAutoTest.cboAutoTest_Power_Max_234, frmAutoTest.cboAutoTest_Power_Max_235,
                                    frmAutoTest.cboAutoTest_Power_Max_236, frmAutoTest.cboAutoTest_Power_Max_237, frmAutoTest.cboAutoTest_Power_Max_238, frmAutoTest.cboAutoTest_Power_Max_239,
                                    frmAutoTest.cboAutoTest_Power_Max_240, frmAutoTest.cboAutoTest_Power_Max_241, frmAutoTest.cboAutoTest_Power_Max_242, frmAutoTest.cboAutoTest_Power_Max_243,
                                    frmAutoTest.cboAutoTest_Power_Max_244, frmAutoTest.cboAutoTest_Power_Max_245, frmAutoTest.cboAutoTest_Power_Max_246, frmAutoTest.cboAutoTest_Power_Max_247,
                                    frmAutoTest.cboAutoTest_Power_Max_248, frmAutoTest.cboAutoTest_Power_Max_249, frmAutoTest.cboAutoTest_Power_Max_250, frmAutoTest.cboAutoTest_Power_Max_251,
                                    frmAutoTest.cboAutoTest_Power_Max_252, frmAutoTest.cboAutoTest_Power_Max_253, frmAutoTest.cboAutoTest_Power_Max_254, frmAutoTest.cboAutoTest_Power_Max_255,
                                    frmAutoTest.cboAutoTest_Power_Max_256, frmAutoTest.cboAutoTest_Power_Max_257, frmAutoTest.cboAutoTest_Power_Max_258, frmAutoTest.cboAutoTest_Power_Max_259,
                                    frmAutoTest.cboAutoTest_Power_Max_260, frmAutoTest.cboAutoTest_Power_Max_261, frmAutoTest.cboAutoTest_Power_Max_262, frmAutoTest.cboAutoTest_Power_Max_263,
                                    frmAutoTest.cboAutoTest_Power_Max_264, frmAutoTest.cboAutoTest_Power_Max_265, frmAutoTest.cboAutoTest_Power_Max_266, frmAutoTest.cboAutoTest_Power_Max_267,
                                    frmAutoTest.cboAutoTest_Power_Max_268, frmAutoTest.cboAutoTest_Power_Max_269, frmAutoTest.cboAutoTest_Power_Max_270, frmAutoTest.cboAutoTest_Power_Max_271,
                                    frmAutoTest.cboAutoTest_Power_Max_272
                                    }
    ''' <summary>
    ''' Each box shows the byte at ConfigBaseAddress + &amp;H300 + column divided by 100. Its Text
    ''' is also passed to the test set as the level when entering narrow receive.
    ''' </summary>
    Public NarrowSquelchComboBoxes() As ComboBox = {frmAutoTest.cboAutoTest_Sql_N_0, frmAutoTest.cboAutoTest_Sql_N_1, frmAutoTest.cboAutoTest_Sql_N_2, frmAutoTest.cboAutoTest_Sql_N_3,
                                    frmAutoTest.cboAutoTest_Sql_N_4, frmAutoTest.cboAutoTest_Sql_N_5, frmAutoTest.cboAutoTest_Sql_N_6, frmAutoTest.cboAutoTest_Sql_N_7,
                                    frmAutoTest.cboAutoTest_Sql_N_8, frmAutoTest.cboAutoTest_Sql_N_9, frmAutoTest.cboAutoTest_Sql_N_10, frmAutoTest.cboAutoTest_Sql_N_11,
                                    frmAutoTest.cboAutoTest_Sql_N_12, frmAutoTest.cboAutoTest_Sql_N_13, frmAutoTest.cboAutoTest_Sql_N_14, frmAutoTest.cboAutoTest_Sql_N_15,
                                    frmAutoTest.cboAutoTest_Sql_N_16, frmAutoTest.cboAutoTest_Sql_N_17, frmAutoTest.cboAutoTest_Sql_N_18, frmAutoTest.cboAutoTest_Sql_N_19,
                                    frmAutoTest.cboAutoTest_Sql_N_20, frmAutoTest.cboAutoTest_Sql_N_21, frmAutoTest.cboAutoTest_Sql_N_22, frmAutoTest.cboAutoTest_Sql_N_23,
                                    frmAutoTest.cboAutoTest_Sql_N_24, frmAutoTest.cboAutoTest_Sql_N_25, frmAutoTest.cboAutoTest_Sql_N_26, frmAutoTest.cboAutoTest_Sql_N_27,
                                    frmAutoTest.cboAutoTest_Sql_N_28, frmAutoTest.cboAutoTest_Sql_N_29, frmAutoTest.cboAutoTest_Sql_N_30, frmAutoTest.cboAutoTest_Sql_N_31,
                                    frmAutoTest.cboAutoTest_Sql_N_32, frmAutoTest.cboAutoTest_Sql_N_33, frmAutoTest.cboAutoTest_Sql_N_34, frmAutoTest.cboAutoTest_Sql_N_35,
                                    frmAutoTest.cboAutoTest_Sql_N_36, frmAutoTest.cboAutoTest_Sql_N_37, frmAutoTest.cboAutoTest_Sql_N_38, frmAutoTest.cboAutoTest_Sql_N_39,
                                    frmAutoTest.cboAutoTest_Sql_N_40, frmAutoTest.cboAutoTest_Sql_N_41, frmAutoTest.cboAutoTest_Sql_N_42, frmAutoTest.cboAutoTest_Sql_N_43,
                                    frmAutoTest.cboAutoTest_Sql_N_44, frmAutoTest.cboAutoTest_Sql_N_45, frmAutoTest.cboAutoTest_Sql_N_46, frmAutoTest.cboAutoTest_Sql_N_47,
                                    frmAutoTest.cboAutoTest_Sql_N_48, frmAutoTest.cboAutoTest_Sql_N_49, frmAutoTest.cboAutoTest_Sql_N_50, frmAutoTest.cboAutoTest_Sql_N_51,
                                    frmAutoTest.cboAutoTest_Sql_N_52, frmAutoTest.cboAutoTest_Sql_N_53, frmAutoTest.cboAutoTest_Sql_N_54, frmAutoTest.cboAutoTest_Sql_N_55,
                                    frmAutoTest.cboAutoTest_Sql_N_56, frmAutoTest.cboAutoTest_Sql_N_57, frmAutoTest.cboAutoTest_Sql_N_58, frmAutoTest.cboAutoTest_Sql_N_59,
                                    frmAutoTest.cboAutoTest_Sql_N_60, frmAutoTest.cboAutoTest_Sql_N_61, frmAutoTest.cboAutoTest_Sql_N_62, frmAutoTest.cboAutoTest_Sql_N_63,
                                    frmAutoTest.cboAutoTest_Sql_N_64, frmAutoTest.cboAutoTest_Sql_N_65, frmAutoTest.cboAutoTest_Sql_N_66, frmAutoTest.cboAutoTest_Sql_N_67,
                                    frmAutoTest.cboAutoTest_Sql_N_68, frmAutoTest.cboAutoTest_Sql_N_69
                                    }
    ''' <summary>
    ''' Same as the narrow boxes, but for offset &amp;H380 and for entering wide receive.
    ''' </summary>
    Public WideSquelchComboBoxes() As ComboBox = {frmAutoTest.cboAutoTest_Sql_W_0, frmAutoTest.cboAutoTest_Sql_W_1, frmAutoTest.cboAutoTest_Sql_W_2, frmAutoTest.cboAutoTest_Sql_W_3,
                                    frmAutoTest.cboAutoTest_Sql_W_4, frmAutoTest.cboAutoTest_Sql_W_5, frmAutoTest.cboAutoTest_Sql_W_6, frmAutoTest.cboAutoTest_Sql_W_7,
                                    frmAutoTest.cboAutoTest_Sql_W_8, frmAutoTest.cboAutoTest_Sql_W_9, frmAutoTest.cboAutoTest_Sql_W_10, frmAutoTest.cboAutoTest_Sql_W_11,
                                    frmAutoTest.cboAutoTest_Sql_W_12, frmAutoTest.cboAutoTest_Sql_W_13, frmAutoTest.cboAutoTest_Sql_W_14, frmAutoTest.cboAutoTest_Sql_W_15,
                                    frmAutoTest.cboAutoTest_Sql_W_16, frmAutoTest.cboAutoTest_Sql_W_17, frmAutoTest.cboAutoTest_Sql_W_18, frmAutoTest.cboAutoTest_Sql_W_19,
                                    frmAutoTest.cboAutoTest_Sql_W_20, frmAutoTest.cboAutoTest_Sql_W_21, frmAutoTest.cboAutoTest_Sql_W_22, frmAutoTest.cboAutoTest_Sql_W_23,
                                    frmAutoTest.cboAutoTest_Sql_W_24, frmAutoTest.cboAutoTest_Sql_W_25, frmAutoTest.cboAutoTest_Sql_W_26, frmAutoTest.cboAutoTest_Sql_W_27,
                                    frmAutoTest.cboAutoTest_Sql_W_28, frmAutoTest.cboAutoTest_Sql_W_29, frmAutoTest.cboAutoTest_Sql_W_30, frmAutoTest.cboAutoTest_Sql_W_31,
                                    frmAutoTest.cboAutoTest_Sql_W_32, frmAutoTest.cboAutoTest_Sql_W_33, frmAutoTest.cboAutoTest_Sql_W_34, frmAutoTest.cboAutoTest_Sql_W_35,
                                    frmAutoTest.cboAutoTest_Sql_W_36, frmAutoTest.cboAutoTest_Sql_W_37, frmAutoTest.cboAutoTest_Sql_W_38, frmAutoTest.cboAutoTest_Sql_W_39,
                                    frmAutoTest.cboAutoTest_Sql_W_40, frmAutoTest.cboAutoTest_Sql_W_41, frmAutoTest.cboAutoTest_Sql_W_42, frmAutoTest.cboAutoTest_Sql_W_43,
                                    frmAutoTest.cboAutoTest_Sql_W_44, frmAutoTest.cboAutoTest_Sql_W_45, frmAutoTest.cboAutoTest_Sql_W_46, frmAutoTest.cboAutoTest_Sql_W_47,
                                    frmAutoTest.cboAutoTest_Sql_W_48, frmAutoTest.cboAutoTest_Sql_W_49, frmAutoTest.cboAutoTest_Sql_W_50, frmAutoTest.cboAutoTest_Sql_W_51,
                                    frmAutoTest.cboAutoTest_Sql_W_52, frmAutoTest.cboAutoTest_Sql_W_53, frmAutoTest.cboAutoTest_Sql_W_54, frmAutoTest.cboAutoTest_Sql_W_55,
                                    frmAutoTest.cboAutoTest_Sql_W_56, frmAutoTest.cboAutoTest_Sql_W_57, frmAutoTest.cboAutoTest_Sql_W_58, frmAutoTest.cboAutoTest_Sql_W_59,
                                    frmAutoTest.cboAutoTest_Sql_W_60, frmAutoTest.cboAutoTest_Sql_W_61, frmAutoTest.cboAutoTest_Sql_W_62, frmAutoTest.cboAutoTest_Sql_W_63,
                                    frmAutoTest.cboAutoTest_Sql_W_64, frmAutoTest.cboAutoTest_Sql_W_65, frmAutoTest.cboAutoTest_Sql_W_66, frmAutoTest.cboAutoTest_Sql_W_67,
                                    frmAutoTest.cboAutoTest_Sql_W_68, frmAutoTest.cboAutoTest_Sql_W_69
                                    }

#Region "240727-150701 操作状态 Key-> 0x44 序号 0xC5"
    ' 240727-150701 操作状态 Key-> 0x44 序号 0xC5
    Public Function AppendStatus(strOpStatus As String) As Boolean
        ' Shows the text in lblAutoTest_0 and appends a numbered, timestamped line to
        ' lstAutoTest_0. Any error jumps to L0, which shows a message box and returns False; every
        ' function below except RunAutoTestSequence follows this On Error pattern.
        On Error GoTo L0
        frmAutoTest.lblAutoTest_0.Text = strOpStatus
        LogLineCount += 1
        ' The line is the current time, " -- ", the counter passed through RadioMemory._1079 with
        ' "0" and 4, " : ", and then the message.
        frmAutoTest.lstAutoTest_0.Items.Add(Date.Now & " -- " & RadioMemory._1079(LogLineCount, "0", 4) & " : " & strOpStatus)
        ' Selecting the newly added last item keeps the newest line visible in the list.
        frmAutoTest.lstAutoTest_0.SelectedItem = frmAutoTest.lstAutoTest_0.Items(frmAutoTest.lstAutoTest_0.Items.Count - 1)
        Return True
L0:
        MsgBox("240727-163501", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240727-155101 清空状态表"
    ' 240727-155101 清空状态表
    Public Function ClearStatusLog() As Boolean
        On Error GoTo L0
        ' The counter is reset before the list is cleared, so the next AppendStatus starts at 1.
        ' RunAutoTestSequence calls this after InitGpibDevice and SwitchAdjustPages have logged,
        ' so their lines are discarded at that point.
        LogLineCount = 0
        frmAutoTest.lstAutoTest_0.Items.Clear()
        Return True
L0:
        MsgBox("240727-224201", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-112401 自动调试  检查调试参数是否存在 Key-> 0x44 序号 0xC4"
    ' 240731-112401 自动调试  检查调试参数是否存在 Key-> 0x44 序号 0xC4
    Public Function IsSquelchFreqEnabled(iItemArr As Integer) As Boolean
        On Error GoTo L0
        ' Each byte from offset &H8B0 holds eight column flags, lowest bit first. Column 13 reads
        ' bit 5 (mask &H20) of the byte at &H8B1, and columns 0–69 use bytes &H8B0 to &H8B8. The
        ' same bit serves both squelch rows.
        If RadioMemory._10C3(ConfigBaseAddress + &H8B0 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            Return True
        End If
        Return False
L0:
        MsgBox("240731-112701", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240727-153801 自动调试  检查调试参数是否存在 Key-> 0x44 序号 0xC4"
    ' 240727-153801 自动调试  检查调试参数是否存在 Key-> 0x44 序号 0xC4
    Public Function LoadSquelchFreqCheck(iItemArr As Integer) As Boolean
        On Error GoTo L0
        ' Reads the same byte and bit as IsSquelchFreqEnabled and copies the flag into the
        ' checkbox for that column.
        If RadioMemory._10C3(ConfigBaseAddress + &H8B0 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            SquelchFreqCheckBoxes(iItemArr).Checked = True
        Else
            SquelchFreqCheckBoxes(iItemArr).Checked = False
        End If
        Return True
L0:
        MsgBox("240727-163501", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240727-162401  自动调试  改变调试参数是否存在 Key-> 0x44 序号 0xC5"
    ' 240727-162401  自动调试  改变调试参数是否存在 Key-> 0x44 序号 0xC5
    Public Function SaveSquelchFreqCheck(iItemArr As Integer) As Boolean
        Dim iVal As Integer

        On Error GoTo L0
        ' A read-modify-write of one byte. Or sets only this column's bit and And Not clears only
        ' it, so the other seven columns sharing the byte keep their flags; column 9, for example,
        ' is mask &H02 in byte &H8B1.
        iVal = ConfigBaseAddress + &H8B0 + iItemArr \ 8

        If SquelchFreqCheckBoxes(iItemArr).Checked Then
            RadioMemory._10C3(iVal) = RadioMemory._10C3(iVal) Or (1 << (iItemArr Mod 8))
        Else
            RadioMemory._10C3(iVal) = RadioMemory._10C3(iVal) And Not (1 << (iItemArr Mod 8))
        End If
        Return True
L0:
        MsgBox("240727-180301", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-083001 自动调试  检查自动调节功率比较值是否存在 Key-> 0x44序号 0xC6"
    ' 240730-083001 自动调试  检查自动调节功率比较值是否存在 Key-> 0x44 序号 0xC6
    Public Function IsPowerItemEnabled(iItemArr As Integer) As Boolean
        On Error GoTo L0
        ' The bitmap at &H8C0 is indexed by 100 × row + column. Item 123 (row 1, column 23) is bit
        ' 3, mask &H08, of byte &H8CF, and index 269 reaches byte &H8E1.
        If RadioMemory._10C3(ConfigBaseAddress + &H8C0 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            Return True
        End If
        Return False
L0:
        MsgBox("240731-112601", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-083001 自动调试  加载自动调节功率比较值 Key-> 0x44序号 0xC6"
    ' 240730-083001 自动调试  检查自动调节功率比较值是否存在 Key-> 0x44 序号 0xC6
    Public Function LoadPowerItemCheck(iItemArr As Integer) As Boolean
        On Error GoTo L0
        ' Reads the same bit as IsPowerItemEnabled and copies it into the matching PowerCheckBoxes
        ' entry, including the positions 70–99 and 170–199.
        If RadioMemory._10C3(ConfigBaseAddress + &H8C0 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            PowerCheckBoxes(iItemArr).Checked = True
        Else
            PowerCheckBoxes(iItemArr).Checked = False
        End If
        Return True
L0:
        MsgBox("240730-114301", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-083001 自动调试  改变自动调节功率比较值是否存在 Key-> 0x44序号 0xC6"
    ' 240730-083001 自动调试  改变自动调节功率比较值是否存在 Key-> 0x44 序号 0xC6
    Public Function SavePowerItemCheck(iItemArr As Integer) As Boolean
        Dim iVal As Integer

        On Error GoTo L0
        ' A read-modify-write of one byte, as in SaveSquelchFreqCheck, so the neighbouring items
        ' that share the byte keep their flags.
        iVal = ConfigBaseAddress + &H8C0 + iItemArr \ 8

        If PowerCheckBoxes(iItemArr).Checked Then
            RadioMemory._10C3(iVal) = RadioMemory._10C3(iVal) Or (1 << (iItemArr Mod 8))
        Else
            RadioMemory._10C3(iVal) = RadioMemory._10C3(iVal) And Not (1 << (iItemArr Mod 8))
        End If
        Return True
L0:
        MsgBox("240730-114401", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-144001  自动调试  检查自动调节功率比较范围下限值是否存在 Key-> 0x44序号 0xC8"
    ' 240730-144001  自动调试  检查自动调节功率比较范围下限值是否存在 Key-> 0x44 序号 0xC8
    Public Function LoadPowerMin(iItemArr As Integer) As Boolean
        Dim iVal As Integer
        Dim iValNow As Integer

        Dim strVal As String

        On Error GoTo L0
        ' Each item owns four bytes at &H400 + n × 4: a little-endian minimum in hundredths of a
        ' watt, then the maximum. Item 205 starts at &H734 (&H400 + 820), and item 272 ends at
        ' &H843, just before the settings at &H850.
        iVal = ConfigBaseAddress + &H400 + iItemArr * 4 + 0          ' 属于基本数值范围
        ' A stored value above 9999, such as bytes &HFF,&HFF read as 65535, is replaced with 420
        ' and written back so the buffer and the display agree.
        iValNow = RadioMemory._10C3(iVal + 0) + (CInt(RadioMemory._10C3(iVal + 1)) << 8)
        If iValNow > 9999 Then
            iValNow = 420
            RadioMemory._10C3(iVal + 0) = iValNow Mod &H100
            RadioMemory._10C3(iVal + 1) = iValNow \ &H100
        End If

        ' Math.Round(v / 100, 2) turns 425 into 4.25. The implicit Double-to-String conversion
        ' drops trailing zeros, so 300 shows as 3 and 420 as 4.2.
        strVal = Math.Round(iValNow / 100, 2)
        PowerMinComboBoxes(iItemArr).Text = strVal
        Return True
L0:
        MsgBox("240730-143901", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-144001  自动调试  改变相应栅格中的调节范围下限值  Key-> 0x44序号 0xC8"
    ' 240730-144001  自动调试  改变相应栅格中的调节范围下限值  Key-> 0x44 序号 0xC8
    Public Function SavePowerMin(iItemArr As Integer) As Boolean
        Dim iVal As Integer

        Dim iValNow As Integer

        On Error GoTo L0
        ' 属于基本数值范围
        If Not IsNumeric(PowerMinComboBoxes(iItemArr).Text) Then
            ' Non-numeric text is replaced in the control with "1.0", which then stores 100.
            PowerMinComboBoxes(iItemArr).Text = "1.0"
        End If
        ' The text is multiplied by 100 and rounded by CInt, with ties going to the even value, so
        ' "4.25" stores 425 as &HA9 then &H01. An entry above 99.99, such as "120" giving 12000,
        ' falls back to 420.
        iValNow = CInt(Double.Parse(PowerMinComboBoxes(iItemArr).Text) * 100)
        If iValNow > 9999 Then
            iValNow = 420                '4.20
        End If
        ' Writes the low byte and then the high byte into the item's first two bytes, the same
        ' order LoadPowerMin reads.
        iVal = ConfigBaseAddress + &H400 + iItemArr * 4 + 0
        RadioMemory._10C3(iVal + 0) = iValNow Mod &H100
        RadioMemory._10C3(iVal + 1) = iValNow \ &H100
        Return True
L0:
        MsgBox("240730-144001", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-144001  自动调试  检查自动调节功率比较范围上限值是否存在 Key-> 0x44序号 0xC9"
    ' 240730-144001  自动调试  检查自动调节功率比较范围上限值是否存在 Key-> 0x44 序号 0xC9
    Public Function LoadPowerMax(iItemArr As Integer) As Boolean
        Dim iVal As Integer
        Dim iValNow As Integer

        Dim strVal As String

        On Error GoTo L0
        ' Offset +2 selects the second word of the item's four bytes. An out-of-range value falls
        ' back to 430 here, not 420.
        iVal = ConfigBaseAddress + &H400 + iItemArr * 4 + 2          ' 属于基本数值范围
        iValNow = RadioMemory._10C3(iVal) + (CInt(RadioMemory._10C3(iVal + 1)) << 8)
        If iValNow > 9999 Then
            iValNow = 430
            RadioMemory._10C3(iVal + 0) = iValNow Mod &H100
            RadioMemory._10C3(iVal + 1) = iValNow \ &H100
        End If

        strVal = Math.Round(iValNow / 100, 2)
        PowerMaxComboBoxes(iItemArr).Text = strVal
        Return True
L0:
        MsgBox("240730-152801", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-144001  自动调试  改变相应栅格中的调节范围上限值  Key-> 0x44序号 0xC9"
    ' 240730-144001  自动调试  改变相应栅格中的调节范围上限值  Key-> 0x44 序号 0xC9
    Public Function SavePowerMax(iItemArr As Integer) As Boolean
        Dim iVal As Integer

        Dim iValNow As Integer

        On Error GoTo L0
        ' 属于基本数值范围
        If Not IsNumeric(PowerMaxComboBoxes(iItemArr).Text) Then
            ' The fallback text here is "1.3", which stores 130.
            PowerMaxComboBoxes(iItemArr).Text = "1.3"
        End If
        iValNow = CInt(Double.Parse(PowerMaxComboBoxes(iItemArr).Text) * 100)
        If iValNow > 9999 Then
            iValNow = 430       '4.30
        End If

        ' Writes the maximum into bytes 2 and 3 of the item, leaving the minimum in bytes 0 and 1
        ' untouched.
        iVal = ConfigBaseAddress + &H400 + iItemArr * 4 + 2
        RadioMemory._10C3(iVal + 0) = iValNow Mod &H100
        RadioMemory._10C3(iVal + 1) = iValNow \ &H100
        Return True
L0:
        MsgBox("240730-152901", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240730-185401 显示自动调节的参数值"
    ' 240730-185401 显示自动调节的参数值
    Public Function LoadAllSettings() As Boolean
        Dim i As Integer

        On Error GoTo L0
        ' BeginSession and EndSession bracket the whole load. The L0 path also calls EndSession,
        ' so a failure does not skip the closing call.
        AppState.BeginSession()
        ' Defaults are applied before reading, so a buffer without the &H5A marker at &H852 is
        ' loaded from the default table rather than from whatever bytes it held.
        ApplyDefaultTables()
        ' This must be set before the loops below, because every helper they call adds its offsets
        ' to ConfigBaseAddress.
        ConfigBaseAddress = &H66000              '240803-130901 先定位到正确的保存位置
        For i = 0 To 69
            LoadSquelchFreqCheck(i)
        Next

        ' Indexes 0–269 cover all three power rows, including positions 70–99 and 170–199. The min
        ' and max loops run to 272 because their combo arrays have 273 entries.
        For i = 0 To 269
            LoadPowerItemCheck(i)
        Next

        For i = 0 To 272
            LoadPowerMin(i)
        Next

        For i = 0 To 272
            LoadPowerMax(i)
        Next

        ' Bit 0 of &H880 drives chkAutoTest_0, which RunAutoTestSequence uses to decide whether
        ' WriteDebugParams runs before the port is opened.
        If RadioMemory._10C3(ConfigBaseAddress + &H880) And &H1 Then
            frmAutoTest.chkAutoTest_0.Checked = True
        Else
            frmAutoTest.chkAutoTest_0.Checked = False
        End If
        ' Bit 1 of &H880 is cleared in the buffer. chkAutoTest_1, the abort flag polled during a
        ' run, is left unchecked after the load.
        RadioMemory._10C3(ConfigBaseAddress + &H880) = RadioMemory._10C3(ConfigBaseAddress + &H880) And Not &H2

        If RadioMemory._10C3(ConfigBaseAddress + &H880) And &H2 Then
            frmAutoTest.chkAutoTest_1.Checked = False
        Else
            frmAutoTest.chkAutoTest_1.Checked = False
        End If

        '************************************************************
        ' 240802-111601 自动调节功率加载
        If RadioMemory._10C3(ConfigBaseAddress + &H888) And &H1 Then
            frmAutoTest.chkAutoTest_2.Checked = True             ' 自动调节低功率
        Else
            frmAutoTest.chkAutoTest_2.Checked = False
        End If
        ' Bits 0–2 of &H888 select the three power rows (chkAutoTest_2 to _4), and bits 0–1 of
        ' &H889 the narrow and wide squelch rows (_5 and _6). IsSortGroupActive, IsItemActive and
        ' SetupResultGrid read these checkboxes, not the bytes.
        If RadioMemory._10C3(ConfigBaseAddress + &H888) And &H2 Then
            frmAutoTest.chkAutoTest_3.Checked = True             ' 自动调节中功率
        Else
            frmAutoTest.chkAutoTest_3.Checked = False
        End If
        If RadioMemory._10C3(ConfigBaseAddress + &H888) And &H4 Then
            frmAutoTest.chkAutoTest_4.Checked = True             ' 自动调节高功率
        Else
            frmAutoTest.chkAutoTest_4.Checked = False
        End If
        '************************************************************
        ' 240802-111801 自动调节静噪的加载
        If RadioMemory._10C3(ConfigBaseAddress + &H889) And &H1 Then
            frmAutoTest.chkAutoTest_5.Checked = True             ' 自动调节窄带静噪
        Else
            frmAutoTest.chkAutoTest_5.Checked = False
        End If

        If RadioMemory._10C3(ConfigBaseAddress + &H889) And &H2 Then
            frmAutoTest.chkAutoTest_6.Checked = True             ' 自动调节宽带静噪
        Else
            frmAutoTest.chkAutoTest_6.Checked = False
        End If

        ' &H853 and &H855 count as set only when they hold exactly &H5A; any other value,
        ' including 0 or &HFF, leaves the box unchecked. chkAutoTest_8 turns on
        ' MapFrequencyForModel's substitutions, and chkAutoTest_AutoAdj_10 turns on comparison
        ' mode in AdjustPowerForItem.
        If RadioMemory._10C3(ConfigBaseAddress + &H853) = 90 Then                   ' 0x5A
            frmAutoTest.chkAutoTest_8.Checked = True            ' 调节时, 保持与对讲机一致
        Else
            frmAutoTest.chkAutoTest_8.Checked = False           ' 调节时, 保持与对讲机一致
        End If

        ' 240803-184901 调节功率时, 标识为 使用 比较的节功率, 还是不使用的.
        If RadioMemory._10C3(ConfigBaseAddress + &H855) = 90 Then                  ' 0x5A
            frmAutoTest.chkAutoTest_AutoAdj_10.Checked = True
        Else
            frmAutoTest.chkAutoTest_AutoAdj_10.Checked = False
        End If

        ' Reloads the squelch column checkboxes from the same bitmap after the other controls have
        ' been set.
        For i = 0 To 69
            LoadSquelchFreqCheck(i)
        Next

        '************************************************************
        ' 240803-165601 保存一个客户需要调节的功率段
        If RadioMemory._10C3(ConfigBaseAddress + &H850) >= frmAutoTest.cboAutoTest_Power_StableDly.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H850) = 0
        End If
        ' Each stored index is checked against the combo's item count before use, because
        ' SelectedIndex rejects an out-of-range value. A bad value at &H850 or &H851 becomes 0 and
        ' is written back.
        frmAutoTest.cboAutoTest_Power_StableDly.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H850)
        If RadioMemory._10C3(ConfigBaseAddress + &H851) >= frmAutoTest.cboAutoTest_Power_SftFre.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H851) = 0
        End If
        frmAutoTest.cboAutoTest_Power_SftFre.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H851)
        ' For the two first-level squelch selectors, both 0 and too-large values become 20, so
        ' these combos need more than 20 items for the assignment to succeed. The second-level
        ' selectors at &H8BC and &H8BF fall back to 1.
        If RadioMemory._10C3(ConfigBaseAddress + &H8BB) = 0 Or RadioMemory._10C3(ConfigBaseAddress + &H8BB) >= frmAutoTest.cboAutoTest_Sql_Narrow_1.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H8BB) = 20
        End If
        frmAutoTest.cboAutoTest_Sql_Narrow_1.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H8BB)
        If RadioMemory._10C3(ConfigBaseAddress + &H8BC) >= frmAutoTest.cboAutoTest_Sql_Narrow_2.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H8BC) = 1
        End If
        frmAutoTest.cboAutoTest_Sql_Narrow_2.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H8BC)
        If RadioMemory._10C3(ConfigBaseAddress + &H8BE) = 0 Or RadioMemory._10C3(ConfigBaseAddress + &H8BE) >= frmAutoTest.cboAutoTest_Sql_Wide_1.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H8BE) = 20
        End If
        frmAutoTest.cboAutoTest_Sql_Wide_1.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H8BE)
        If RadioMemory._10C3(ConfigBaseAddress + &H8BF) >= frmAutoTest.cboAutoTest_Sql_Wide_2.Items.Count Then
            RadioMemory._10C3(ConfigBaseAddress + &H8BF) = 1
        End If
        frmAutoTest.cboAutoTest_Sql_Wide_2.SelectedIndex = RadioMemory._10C3(ConfigBaseAddress + &H8BF)

        For i = 0 To 69
            ' Squelch bytes are hundredths shown with two decimals, so a byte of 25 shows "0.25"
            ' and 255 shows "2.55". The "F2" format keeps trailing zeros, unlike the power boxes.
            NarrowSquelchComboBoxes(i).Text = (Math.Round(RadioMemory._10C3(ConfigBaseAddress + &H300 + i) / 100, 2)).ToString("F2")
        Next

        For i = 0 To 69
            WideSquelchComboBoxes(i).Text = (Math.Round(RadioMemory._10C3(ConfigBaseAddress + &H380 + i) / 100, 2)).ToString("F2")
        Next

        AppState.EndSession()
        Return True
L0:
        AppState.EndSession()
        MsgBox("240727-163101", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240802-162322 初始化的一些参数"
    ' 240802-162322 初始化的一些参数
    Public Function InitializeAutoTestForm() As Boolean
        On Error GoTo L0
        ' SuspendLayout and ResumeLayout wrap the load, so the many control updates do not
        ' relayout the form one at a time.
        frmAutoTest.SuspendLayout()
        ' The load must come before SetupResultGrid below, because column visibility is computed
        ' from the checkboxes and bitmaps that LoadAllSettings fills.
        LoadAllSettings()
        ' Selecting each tab page in turn visits every page once before the final selections
        ' below.
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(2)
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(0)
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(1)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(1)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(2)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(0)     '这一句必须放在最后一句对 tcAutoTest_1 的设置,否则同页切换会不正常. 2024/9/23 9:32:27
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(0)     '这一句必须放在最后一句对 tcAutoTest_0 的设置,否则同页切换会不正常. 2024/9/23 9:32:27
        frmAdj4816.lblAdj4816_OnLineAdj_0.Text = "初始化:完成"

        frmAutoTest.ResumeLayout()
        AppState._E8E()
        SetupResultGrid()
        ' SortNames is filled here and nowhere else in this module, so the per-item status
        ' messages depend on this function having run first.
        SortNames(0) = "低功"
        SortNames(1) = "中功"
        SortNames(2) = "高功"
        SortNames(3) = "窄带静噪"
        SortNames(4) = "宽带静噪"
        Return True
L0:
        MsgBox("240731-102201", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-102301 初始化栅格"
    ' 240731-102301 初始化栅格
    Public Function SetupResultGrid() As Boolean
        Dim iCntFix As Integer
        Dim iCnt As Integer

        Dim strItem As String

        On Error GoTo L0
        ' The grid is rebuilt from scratch on every call. Columns and rows are cleared, so results
        ' from a previous run disappear when RunAutoTestSequence calls this at its start.
        frmAutoTest.dgvAutoTest_0.Columns.Clear()
        frmAutoTest.dgvAutoTest_0.Rows.Clear()      '清除所有行.
        frmAutoTest.dgvAutoTest_0.AllowUserToAddRows = False        '去掉默认空行
        frmAutoTest.dgvAutoTest_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.[None]       ' 240727-005201 不允许自动来适应行号
        frmAutoTest.dgvAutoTest_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.[None]     ' 240727-010701 不允许自动来适应列号
        frmAutoTest.dgvAutoTest_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing       ' 不允许鼠标选中大小设置, 才能手工设置
        frmAutoTest.dgvAutoTest_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmAutoTest.dgvAutoTest_0.ColumnHeadersHeight = 30
        frmAutoTest.dgvAutoTest_0.RowTemplate.Height = 24       '行高  2024/3/21 22:35:03
        frmAutoTest.dgvAutoTest_0.RowHeadersWidth = &H6E
        frmAutoTest.dgvAutoTest_0.TopLeftHeaderCell.Value = ResourceStrings._1119(1284)

        ' 设置各列宽
        For Each colmn As DataGridViewColumn In frmAutoTest.dgvAutoTest_0.Columns
            colmn.MinimumWidth = 0
        Next

        '*******************************************************************************************
        '选择序号
        For iCntFix = 0 To 69
            ' Each column is named by its index as text and headed index × 10, the same megahertz
            ' figure the status lines print; column 43 is headed 430.
            frmAutoTest.dgvAutoTest_0.Columns.Add(CStr(iCntFix), CStr(iCntFix * 10))
            frmAutoTest.dgvAutoTest_0.Columns(iCntFix).Width = 85
            ' 240730-142356 调节静噪时, 只要自动调节功率中的功率放大, 只要有一个, 就要显示目标功率.
            If IsSquelchFreqEnabled(iCntFix) And (frmAutoTest.chkAutoTest_5.Checked Or frmAutoTest.chkAutoTest_6.Checked) _
                    Or IsPowerItemEnabled(iCntFix) And frmAutoTest.chkAutoTest_2.Checked Or IsPowerItemEnabled(100 + iCntFix) And frmAutoTest.chkAutoTest_3.Checked Or IsPowerItemEnabled(200 + iCntFix) And frmAutoTest.chkAutoTest_4.Checked Then
                ' VB And binds tighter than Or. A column shows when its squelch bit is set with
                ' either squelch row checked, or when power item c, 100 + c or 200 + c is set with
                ' that row's own checkbox checked. For example, column 5 with only item 105 set
                ' shows only if chkAutoTest_3 is checked.
                frmAutoTest.dgvAutoTest_0.Columns(iCntFix).Visible = True
            Else
                frmAutoTest.dgvAutoTest_0.Columns(iCntFix).Visible = False
            End If
        Next

        frmAutoTest.dgvAutoTest_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '*******************************************************************************************
        ' 填加行,默认增加值
        For iCnt = 0 To 4
            '先插入一条空行,行号为序号
            frmAutoTest.dgvAutoTest_0.Rows.Add()
            ' The row index equals the row code 0–4 that SetResultCell receives as iItemSort, so
            ' these header labels must stay in the order of the codes used by the adjusters.
            strItem = ""
            If iCnt = 0 Then
                strItem = "低功率"
            End If
            If iCnt = 1 Then
                strItem = "中功率"
            End If
            If iCnt = 2 Then
                strItem = "高功率"
            End If
            If iCnt = 3 Then
                strItem = "窄静噪"
            End If
            If iCnt = 4 Then
                strItem = "宽静噪"
            End If

            frmAutoTest.dgvAutoTest_0.Rows(iCnt).HeaderCell.Value = strItem

            ' 设置背景色 2024/5/24 18:13:27
            If iCnt Mod 2 <> 0 Then
                ' Odd rows are white and even rows a light tint. Colors that SetResultCell later
                ' sets on single cells override this row default.
                frmAutoTest.dgvAutoTest_0.Rows(iCnt).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmAutoTest.dgvAutoTest_0.Rows(iCnt).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next

        frmAutoTest.dgvAutoTest_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' 禁止所有列 标头单击时排序
        For Each dgvCol As DataGridViewColumn In frmAutoTest.dgvAutoTest_0.Columns
            ' Sorting is disabled so that each row stays aligned with its row code.
            dgvCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        frmAutoTest.dgvAutoTest_0.ClearSelection()          ' 清除所有选择 2024/4/3 22:54:27

        Return True
L0:
        MsgBox("240731-102801", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-150401 检静噪初始化栅格时的进度条"
    ' 240731-150401 检静噪初始化栅格时的进度条
    Public Function StartRefreshTimer() As Boolean
        On Error GoTo L0
        TimerTickCount = 0
        frmAutoTest.tmrAutoTest_0.Enabled = True
        Return True
L0:
        MsgBox("240731-145501", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-113101 栅格置上结果"
    ' 240731-113101 栅格置上结果
    Public Function SetResultCell(bStatus As Boolean, iItemSort As Integer, iItemArr As Integer, strInfo As String) As Boolean
        Dim iCol, iRow As Integer

        On Error GoTo L0
        ' The column is the frequency index and the row is the row code, matching the grid built
        ' by SetupResultGrid.
        iCol = iItemArr
        iRow = iItemSort

        ' 自动调节功率, 在打勾自动调节功率比较时, 新调的功率值不在范围内, 强制显示为橙色. 2024/9/23 16:49:07
        frmAutoTest.dgvAutoTest_0.Item(iCol, iRow).Value = strInfo
        ' Text longer than two characters that ends in "E" (or "e", under Option Compare Text) is
        ' painted OrangeRed whatever bStatus says. Otherwise bStatus picks the color: "4.25E" is
        ' OrangeRed, "4.25" with True is Green, and "Fail" with False is Red.
        If Len(strInfo) > 2 Then
            If Mid(strInfo, Len(strInfo) + 1 - 1, 1) = "E" Then
                frmAutoTest.dgvAutoTest_0.Rows(iRow).Cells(iCol).Style.BackColor = Color.OrangeRed
            Else
                If bStatus Then
                    frmAutoTest.dgvAutoTest_0.Rows(iRow).Cells(iCol).Style.BackColor = Color.Green
                Else
                    frmAutoTest.dgvAutoTest_0.Rows(iRow).Cells(iCol).Style.BackColor = Color.Red
                End If
            End If
        Else
            If bStatus Then
                frmAutoTest.dgvAutoTest_0.Rows(iRow).Cells(iCol).Style.BackColor = Color.Green
            Else
                frmAutoTest.dgvAutoTest_0.Rows(iRow).Cells(iCol).Style.BackColor = Color.Red
            End If
        End If

        Return True
L0:
        MsgBox("240731-151201", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240801-081001 每个项目的计时"
    ' 240801-081001 每个项目的计时
    Public Function StartAdjustTimer() As Boolean
        On Error GoTo L0
        ' Disabling and then re-enabling restarts the timer even if it was already running, after
        ' the step counter has been zeroed.
        frmAutoTest.tmrAutoTest_1.Enabled = False
        SweepStepIndex = 0
        frmAutoTest.tmrAutoTest_1.Enabled = True
        Return True
L0:
        MsgBox("240801-082101", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240801-081012 每个项目的计时停止"
    ' 240801-081012 每个项目的计时停止
    Public Function StopAdjustTimer() As Boolean
        On Error GoTo L0
        frmAutoTest.tmrAutoTest_1.Enabled = False
        SweepStepIndex = 0
        Return True
L0:
        MsgBox("240801-082201", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-162301 检查调节类别是否打勾"
    ' 240731-162301 检查调节类别是否打勾
    Public Function IsSortGroupActive(iItemSort As Integer) As Boolean
        Dim bCheck As Boolean

        On Error GoTo L1
        bCheck = True
        ' Row codes 0–4 map to chkAutoTest_2 through chkAutoTest_6; any other code is inactive.
        If iItemSort = 0 Then
            bCheck = frmAutoTest.chkAutoTest_2.Checked
        ElseIf iItemSort = 1 Then
            bCheck = frmAutoTest.chkAutoTest_3.Checked
        ElseIf iItemSort = 2 Then
            bCheck = frmAutoTest.chkAutoTest_4.Checked
        ElseIf iItemSort = 3 Then
            bCheck = frmAutoTest.chkAutoTest_5.Checked
        ElseIf iItemSort = 4 Then
            bCheck = frmAutoTest.chkAutoTest_6.Checked
        Else
            bCheck = False
        End If

        ' A checked row counts only if at least one of its 70 items is enabled. Power row r scans
        ' bits 100 × r to 100 × r + 69, and both squelch rows scan the same shared squelch bitmap.
        ' The loop stops at the first enabled item.
        If bCheck Then
            ' 240904-162012 只要有一个序号打勾, 就要调节.
            bCheck = False
            Dim iCol As Integer
            If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                For iCol = 0 To 69 Step 1
                    If IsPowerItemEnabled(100 * iItemSort + iCol) Then
                        bCheck = True
                        Exit For
                    End If
                Next
            ElseIf iItemSort = 3 Or iItemSort = 4 Then
                For iCol = 0 To 69 Step 1
                    If IsSquelchFreqEnabled(iCol) Then
                        bCheck = True
                        Exit For
                    End If
                Next
            End If
        End If
        Return bCheck
L1:
        MsgBox("240731-162401", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-172001 检查调节项是否打勾"
    ' 240731-172001 检查调节项是否打勾
    Public Function IsItemActive(iItemSort As Integer, iItemArr As Integer) As Boolean
        Dim bCheck As Boolean

        On Error GoTo L0
        bCheck = True
        If iItemSort = 0 Then
            bCheck = frmAutoTest.chkAutoTest_2.Checked
        ElseIf iItemSort = 1 Then
            bCheck = frmAutoTest.chkAutoTest_3.Checked
        ElseIf iItemSort = 2 Then
            bCheck = frmAutoTest.chkAutoTest_4.Checked
        ElseIf iItemSort = 3 Then
            bCheck = frmAutoTest.chkAutoTest_5.Checked
        ElseIf iItemSort = 4 Then
            bCheck = frmAutoTest.chkAutoTest_6.Checked
        Else
            bCheck = False
        End If

        ' An item needs both its row checkbox and its own bit. For squelch rows the column bit is
        ' shared, so a checked column is adjusted once for narrow and once for wide when both rows
        ' are on.
        If bCheck Then
            If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                bCheck = IsPowerItemEnabled(100 * iItemSort + iItemArr)
            ElseIf iItemSort = 3 Or iItemSort = 4 Then
                bCheck = IsSquelchFreqEnabled(iItemArr)
            Else
                bCheck = False
            End If
        End If
        Return bCheck
L0:
        MsgBox("240731-172201", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240731-160922 准备功率比较值"
    ' 240731-160922 准备功率比较值
    Public Function CalcPowerRange(bMidRange As Boolean, iItemSort As Integer, iItemArr As Integer) As Boolean
        Dim iVal As Integer

        On Error GoTo L0
        If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
            ' Reads the item's min and max words, laid out as in LoadPowerMin, for index 100 × row
            ' + column. The swap below guarantees TargetRange(0) ≤ TargetRange(1) even if the two
            ' were entered reversed.
            iVal = ConfigBaseAddress + &H400 + ((iItemSort * 100) + iItemArr) * 4 + 0            ' 属于基本数值范围
            TargetRange(0) = RadioMemory._10C3(iVal + 0) + (CInt(RadioMemory._10C3(iVal + 1)) << 8)
            TargetRange(1) = RadioMemory._10C3(iVal + 2) + (CInt(RadioMemory._10C3(iVal + 3)) << 8)

            If TargetRange(0) > TargetRange(1) Then
                Dim iTmp As Integer
                iTmp = TargetRange(1)
                TargetRange(1) = TargetRange(0)
                TargetRange(0) = iTmp
            End If

            ' 240904-122021 为了判断中功和低功正好, 所以在这里判断 2024/9/4 12:18:33
            If bMidRange Then
                ' With bMidRange the window is narrowed around its midpoint. The allowed width is
                ' 20 when the upper bound is at most 300, 22 when it is at most 550, and 100
                ' otherwise, raised to half the entered width if that is larger. Example: 200–300
                ' has width 100, half is 50, and the window becomes 225–275. A range of 100–130
                ' becomes 105–125, while 420–430 (width 10) stays as it is.
                Dim iDeltaMax As Integer
                Dim iDeltaHl As Integer
                Dim iVal10 As Integer

                If TargetRange(1) <= 300 Then
                    iDeltaMax = 20      '按定义的值
                ElseIf TargetRange(1) <= 550 Then
                    iDeltaMax = 22      '按定义的值
                Else
                    iDeltaMax = 100     '上限值减下限值的最大范围.
                End If
                iDeltaHl = TargetRange(1) - TargetRange(0)
                If iDeltaHl \ 2 >= iDeltaMax Then
                    iDeltaMax = iDeltaHl \ 2
                End If
                If iDeltaHl > iDeltaMax Then
                    iVal10 = (TargetRange(1) + TargetRange(0)) \ 2
                    TargetRange(0) = iVal10 - iDeltaMax \ 2
                    TargetRange(1) = iVal10 + iDeltaMax \ 2
                End If
            End If

        Else
            ' Rows other than 0–2 only show a message and still return True, leaving TargetRange
            ' as it was.
            MsgBox("Error: 240731-173601", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        End If

        Return True
L0:
        MsgBox("240731-172901", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240802-100512 计算按钮B"
    ' 240802-100512 计算按钮B
    Public Function RunAutoTestSequence() As Boolean
        ' The start button is disabled before any work, so a second run cannot start while this
        ' one is in progress. The success return and the L0 exit both enable it again.
        frmAutoTest.btnAutoTest_0.Enabled = False
        IsDebugRunning = False

        ' 2024/10/10 9:00:45 每次都要读取对讲机参数 2024/10/10 9:37:23
        If IsSerialCheckEnabled AndAlso RadioConfig.ModelCode = "LYCG003" Then
            ' For the special model with serial checking on, the run stops before doing anything
            ' in two cases: ReadStatus._EEC(3) returns False, or all four _10D3 bytes equal the
            ' signature saved after the last fully passed run.
            If ReadStatus._EEC(3) = False OrElse (SavedDebugSignature(0) = RadioMemory._10D3(0) AndAlso SavedDebugSignature(1) = RadioMemory._10D3(1) AndAlso SavedDebugSignature(2) = RadioMemory._10D3(2) AndAlso SavedDebugSignature(3) = RadioMemory._10D3(3)) Then
                GoTo L0
            End If
            DelayUtil._FC7(1200, 1)
        End If

        ' Defaults are re-applied on every run, so a buffer that lost its marker since the load is
        ' refilled before any item is read.
        ApplyDefaultTables()

        ' A checked chkAutoTest_9 skips GPIB setup, and with AndAlso InitGpibDevice is not even
        ' called. The same box makes the adjusters skip entering transmit or receive and setting
        ' the test-set frequency, while power is still read through TestSetController._866.
        If frmAutoTest.chkAutoTest_9.Checked = False AndAlso InitGpibDevice() = False Then
            AppendStatus("初始化自动调试GPIB设备失败!")
            GoTo L0
        End If

        SwitchAdjustPages()
        SetupResultGrid()
        Dim iItemArr As Integer
        ' The stopwatch starts only here, so the reported total time excludes the GPIB search,
        ' page switching and grid setup.
        Dim swRunTime As Stopwatch = Stopwatch.StartNew

        ' 自动调试, 第一步检查通信是否正常
        frmAutoTest.chkAutoTest_1.Checked = False       ' 退出第一步, 初始化默认为不退出 2024/9/9 10:18:41
        ' chkAutoTest_1 is the abort flag: it is cleared at start and polled between items. When
        ' it is checked, the remaining items are skipped, but transmit is still stopped,
        ' parameters saved and the radio rebooted, and a manual exit is logged.
        frmAutoTest.txtAutoTest_0.Text = CompletedRunCount
        FrequencyOffset = 0    ' 国标过次加100K
        FrequencySign = "+"  ' 国标过次加100K
        ClearStatusLog()
        FrequencyRead = False
        AllItemsPassed = True     ' 初始为调试完成,只要有一个数调试失败, 该标识就会失效
        ' tmrAutoTest_2 stays off during the run. It is enabled again only at the end, when
        ' chkAutoTest_AutoAdj_9 is checked and every item passed.
        frmAutoTest.tmrAutoTest_2.Enabled = False       ' 240803-190601 关闭不自动开机

        ' 设置国标频率
        If RadioConfig.ModelName2 = "Uniden_UH55" Or RadioConfig.ModelName2 = "Uniden_UH55_UJ_YT001" Or RadioConfig.ModelName2 = "Uniden_UH65" Or RadioConfig.ModelName2 = "Uniden_ADV25" Then
            ' For the four model names listed, chkAutoTest_8 is forced on, so
            ' MapFrequencyForModel's substitutions always apply to them.
            frmAutoTest.chkAutoTest_8.Checked = True       ' 调节时, 保持与对讲机一致
        End If
        ' PortList._1030 is cleared for every run. It is set, together with PortList._102F =
        ' 115200, only for the special model before the port opens, and cleared again before the
        ' debug record is written.
        PortList._1030 = False

        ' 检查通信
        If frmAutoTest.chkAutoTest_0.Checked = False OrElse WriteDebugParams() Then

            ' 切换并打开串口
            If RadioConfig.ModelCode = "LYCG003" Then
                PortList._1030 = True      ' 特殊通信,传入波特率
                PortList._102F = 115200
            End If
            ' Reached only when chkAutoTest_0 is unchecked, in which case OrElse skips
            ' WriteDebugParams, or when that write succeeded. OpenCommPort picks the USB or the
            ' serial path from the image file name.
            If OpenCommPort() Then
                IsDebugRunning = True     ' 240811-103901 传ANT表时,直接退出函数通道
                ' The handshake must succeed before any adjustment frame is sent. On failure the
                ' port is closed before the jump to L0.
                If WaitForHandshake() = False Then
                    AppendStatus(("通信出错! 未收到引导码! 2025/7/11 15:24:18"))
                    CloseCommPort()
                    GoTo L0
                End If

                AppStartup._ECB()
                '********************************************************************
                ' 通过检查, 开始调试
                ' 1) 对全部栅格调节 0x44 先完成 低功,中功,高功,窄带,宽带静噪,对栅格实时调节的值进行查询比较
                ' A. 每个项目调节前准备中(不包括直接选择开关操作*1),不穿插调节步骤 2024/9/6 8:25:42
                ' B. 每个项目的第一步通信超不超过1秒,考虑界面操作的时间 2024/9/6 8:25:42
                ' C. 没有操作的项的调节直接略过 2024/9/6 8:25:42
                ' D. 可退出调节, 也不要强制  2024/9/6 8:25:42
                ' *1: 穿插操作含义指: 在进行一个项目操作中, 不再进行其它项目的任何操作

                ' 1) 功率调节
                For iItemArr = 0 To 69 Step 1            ' 全部搜索完成匹配的序号 2024/9/7 12:59:57
                    ' Power is handled column by column. For each column, AdjustPowerForItem tries
                    ' rows 0, 1 and 2 in turn, so all three levels at one frequency finish before
                    ' the next frequency starts. The abort flag is checked before and after the
                    ' group test.
                    If frmAutoTest.chkAutoTest_1.Checked Then
                        Exit For
                    End If
                    ' The three group tests read the row checkboxes and scan the bitmaps again for
                    ' every column. AdjustPowerForItem itself skips rows and items that are not
                    ' active.
                    If IsSortGroupActive(0) Or IsSortGroupActive(1) Or IsSortGroupActive(2) Then
                        If frmAutoTest.chkAutoTest_1.Checked Then
                            Exit For
                        End If
                        AdjustPowerForItem(iItemArr)       ' 2024/9/7 16:45:03
                    End If
                Next

                ' 功率调节完成后, 先退出发射模式 2024/9/7 12:58:11
                If frmAutoTest.chkAutoTest_9.Checked = False Then
                    ' Stopping transmit between the power and squelch phases is skipped when
                    ' chkAutoTest_9 is checked. StopTransmit is called again after squelch in
                    ' either case.
                    StopTransmit()
                End If

                ' 2) 调节静噪
                Dim iItemSort As Integer
                ' Squelch is done row by row: every narrow column, then every wide column.
                ' IsItemActive filters each column.
                For iItemSort = 3 To 4 Step 1
                    If frmAutoTest.chkAutoTest_1.Checked Then
                        Exit For
                    End If
                    For iItemArr = 0 To 69 Step 1
                        If IsSortGroupActive(iItemSort) Then
                            If frmAutoTest.chkAutoTest_1.Checked Then
                                Exit For
                            End If
                            If IsItemActive(iItemSort, iItemArr) Then
                                AdjustSquelchForItem(iItemSort, iItemArr)
                            End If
                        End If
                    Next
                Next

                ' StopTransmit and SaveDebugParameters return False only from their error
                ' handlers, so this chain normally goes on to the save, with DelayUtil._FC7 pauses
                ' between the steps.
                If StopTransmit() Then
                    DelayUtil._FC7(300, 1)
                    If SaveDebugParameters() Then
                        DelayUtil._FC7(550, 1)
                        ' Only for the special model when a password is required, the debug record
                        ' is written after the save. A failed RadioMemory._1098(50) aborts to L0,
                        ' while a failed write through RadioMemory._1091 only logs a failure and
                        ' continues.
                        If RadioConfig.IsPasswordRequired AndAlso RadioConfig.ModelCode = "LYCG003" Then        ' 240828-090402 做调试记录
                            PortList._1030 = False
                            IsDebugRunning = False            ' 240811-110901
                            If RadioMemory._1098(50) = False Then
                                AppendStatus(("通信出错! 未收到引导码! 2025/7/10 14:46:01"))
                                GoTo L0
                            End If
                            AppStartup._ECE(DebugRecords, DebugRecordIndex + 1)
                            If RadioMemory._1091(True, RadioConfig.ContactGroupOffset, RadioConfig.ContactGroupLength) Then
                                AppendStatus("写入调试记录: 成功!")
                            Else
                                AppendStatus("写入调试记录: 失败!")
                            End If
                        End If
                        ' With OrElse, RebootRadio is sent only when no password is required.
                        ' Either way the port is closed and the run is finished inside this block.
                        If RadioConfig.IsPasswordRequired OrElse RebootRadio() Then
                            CloseCommPort()

                            swRunTime.Stop()
                            ' Milliseconds are divided by 1000 and formatted to one decimal, so
                            ' 83456 ms logs as 83.5 seconds.
                            Dim elapsedMilliseconds As Double = swRunTime.ElapsedMilliseconds / 1000
                            Dim strElapsedTime As String = elapsedMilliseconds.ToString("F1")

                            ' Only a run not aborted through chkAutoTest_1 adds to the completed
                            ' count. An aborted run still reaches the pass or fail report below.
                            If frmAutoTest.chkAutoTest_1.Checked = False Then
                                CompletedRunCount += 1
                                frmAutoTest.txtAutoTest_0.Text = CompletedRunCount
                                AppendStatus("调节完成! 总耗时: " & strElapsedTime & " 秒")
                            Else
                                AppendStatus("手动退出调试! 调试项未执行完成! 总耗时: " & strElapsedTime & " 秒")
                            End If

                            If AllItemsPassed Then
                                AppendStatus("调试完成!")
                                ' The signature is recorded only on a full pass; the guard at the
                                ' top of the next run compares against it.
                                SavedDebugSignature(0) = RadioMemory._10D3(0)        ' 240818-120401 
                                SavedDebugSignature(1) = RadioMemory._10D3(1)        ' 240818-120401 
                                SavedDebugSignature(2) = RadioMemory._10D3(2)        ' 240818-120401 
                                SavedDebugSignature(3) = RadioMemory._10D3(3)        ' 240818-120401 
                            Else
                                AppendStatus("调试失败!")
                            End If

                            frmAutoTest.btnAutoTest_0.Enabled = True
                            frmAutoTest.chkAutoTest_1.Checked = False
                            IsDebugRunning = False            ' 240811-110901
                            If frmAutoTest.chkAutoTest_AutoAdj_9.Checked AndAlso AllItemsPassed Then      ' 240803-190602 先显示一下OK结果
                                frmAutoTest.tmrAutoTest_2.Enabled = True        ' 开始关机 2024/8/7 6:31:03 240802-211204
                            End If
                            frmAutoTest.btnAutoTest_0.Focus()
                            Return True
                        End If

                    End If
                End If

            End If
        End If

' Every failure path lands here. The button is re-enabled, the running flag dropped and
' AllItemsPassed forced to False, so tmrAutoTest_2 is not enabled on this path.
L0:
        frmAutoTest.btnAutoTest_0.Enabled = True
        IsDebugRunning = False
        AllItemsPassed = False
        If frmAutoTest.chkAutoTest_AutoAdj_9.Checked AndAlso AllItemsPassed Then      ' 失败不开机
            frmAutoTest.tmrAutoTest_2.Enabled = True        ' 240802-211205 开始关机 2024/8/4 8:14:12
        End If
        frmAutoTest.btnAutoTest_0.Focus()
        Return False
    End Function
#End Region

#Region "240803-123232 自动调节功率处理"
    ' 240803-123232 自动调节功率处理
    Public Function AdjustPowerForItem(ByVal iItemArr As Integer) As Boolean
        Dim i As Integer

        Dim bCmpFinish As Boolean
        Dim bPowerOK As Boolean

        Dim iPower As Integer
        Dim dValue As Double

        On Error GoTo L0
        ' Tries rows 0, 1 and 2 for this column. Each active row is a full adjustment that enters
        ' transmit unless chkAutoTest_9 is checked. A failure to enter transmit clears
        ' AllItemsPassed and returns at once, without trying the remaining rows.
        For i = 0 To 2 Step 1
            If IsItemActive(i, iItemArr) Then
                AppendStatus("开始调节: " & SortNames(i) & "    " & iItemArr * 10 & "MHz")
                If frmAutoTest.chkAutoTest_9.Checked = False Then
                    If EnterTransmitState() = False Then
                        AllItemsPassed = False
                        Return False
                    End If
                End If
                ' The step timer starts for each row, and StopAdjustTimer ends it after the row's
                ' result and elapsed time are logged.
                StartAdjustTimer()
                ' BuildCommandFrame writes the frequency bytes and the mode byte &H50 + row before
                ' any SendPowerCommand. Its range bytes 8–11 come from TargetRange as it stands at
                ' this call.
                BuildCommandFrame(i, iItemArr)
                '*****************************************************
                ' 1) 设置初始目标范围
                ' A. 第一步检查通信正常后, 设置2个范围, 
                ' B. 中功, 低功, 高功要区分,但一眼还要切换到当前项,所以只能反复切换不同项. 
                '    判别方法: 上限不大于300设范围 20.
                '              上限不大于550设范围 22.
                '              其它为高功. 设范围 100.
                ' C. 范围要区分大小 2024/9/2 10:35:55

                Dim strMsg As String

                strMsg = ""

                bCmpFinish = False
                bPowerOK = False
                iPower = 0
                Dim iLoop As Integer
                Dim iStep As Integer
                Dim iRang As Integer
                ' There are at most two passes. When comparison mode (chkAutoTest_AutoAdj_10) is
                ' off, the first pass searches the narrowed middle window from
                ' CalcPowerRange(True). The second pass, and every pass in comparison mode, uses
                ' the full entered window.
                For iLoop = 0 To 1 Step 1

                    ' This call fills TargetRange with the entered range only for the status line;
                    ' the call below sets the range actually used.
                    CalcPowerRange(False, i, iItemArr)
                    AppendStatus("正在调节: " & SortNames(i) & " " & iItemArr * 10 & "MHz" & ", " & "功率范围: " & TargetRange(0) / 100 & "瓦" & " -- " & TargetRange(1) / 100 & "瓦")
                    ' The -1 values tell NarrowPowerRange to open fresh bounds around the current
                    ' adjust value on the first out-of-range reading of each pass.
                    PowerRange(0) = -1
                    PowerRange(1) = -1

                    ' 240802-193002 第一次并且不是比较时, 直接用中间值
                    If iLoop = 0 AndAlso frmAutoTest.chkAutoTest_AutoAdj_10.Checked = False Then
                        ' iRang is 50 on both branches, so each pass allows up to 51 steps; only
                        ' the window differs.
                        iRang = 50
                        CalcPowerRange(True, i, iItemArr)
                    Else
                        iRang = 50
                        CalcPowerRange(False, i, iItemArr)
                    End If

                    ' Each step sends the current adjust value and waits the settling time from
                    ' cboAutoTest_Power_StableDly. It then reads power and either finishes or
                    ' moves the value. An unselected delay box is forced to index 0, and a
                    ' non-numeric delay text skips the wait.
                    For iStep = 0 To iRang Step 1
                        SendPowerCommand(CByte(GetPowerAdjustValue(i, iItemArr)))       '240803-124001 设置功率
                        If frmAutoTest.cboAutoTest_Power_StableDly.SelectedIndex = -1 Then
                            frmAutoTest.cboAutoTest_Power_StableDly.SelectedIndex = 0
                        End If
                        If IsNumeric(frmAutoTest.cboAutoTest_Power_StableDly.Text) Then
                            DelayUtil._FC7(CInt(frmAutoTest.cboAutoTest_Power_StableDly.Text), 1)      ' 延时 2024/9/5 7:20:02
                        End If
                        If frmAutoTest.chkAutoTest_AutoAdj_10.Checked Then
                            DelayUtil._FC7(400, 1)
                        End If
                        ' ReadPowerValue reads twice when the first value is inside TargetRange
                        ' and returns the second, so a pass here rests on that confirming reading.
                        iPower = ReadPowerValue()       ' 240803-125701

                        ' Power is in hundredths of a watt, so a reading of 425 logs as 4.25.
                        dValue = iPower / 100
                        strMsg = dValue.ToString("F2")
                        AppendStatus("读取功率: " & strMsg & "瓦")

                        If TargetRange(0) <= iPower AndAlso iPower <= TargetRange(1) Then        ' 是否在范围内 2024/9/3 10:08:52
                            bPowerOK = True
                        Else
                            bPowerOK = False
                        End If

                        ' In comparison mode the first reading always ends the search, whether in
                        ' range or not. Otherwise only an in-range reading ends it.
                        If frmAutoTest.chkAutoTest_AutoAdj_10.Checked = True Or bPowerOK Then

                            bCmpFinish = True
                            Exit For
                        Else
                            Dim iCmpRangeH As Integer
                            ' A reading below the minimum moves the lower search bound up to the
                            ' current value (direction 0). A reading above the maximum moves the
                            ' upper bound down (direction 1). NarrowPowerRange stores the midpoint
                            ' as the next value to send, and a False return ends this pass.
                            If (iPower < TargetRange(0)) Then
                                iCmpRangeH = 0
                            Else
                                iCmpRangeH = 1
                            End If
                            If NarrowPowerRange(iCmpRangeH, i, iItemArr) = False Then
                                Exit For
                            End If
                        End If

                    Next

                    ' A finished search ends both loops. A first pass that never got in range goes
                    ' on to the second pass with the full window.
                    If bCmpFinish Then
                        Exit For
                    End If      ' 第0次没有调节到, 再进行第1次调节.

                Next

                If bCmpFinish Then
                    Dim strResult As String

                    strResult = strMsg
                    ' In comparison mode an out-of-range reading still counts as finished. Its
                    ' grid text gets a trailing "E", which SetResultCell paints OrangeRed, and
                    ' AllItemsPassed is left as it was.
                    If frmAutoTest.chkAutoTest_AutoAdj_10.Checked Then
                        If bPowerOK = False Then
                            strResult = strMsg & "E"            ' 240904-080602
                        End If
                    End If
                    SetResultCell(True, i, iItemArr, strResult)
                    AppStartup._ECC(True, i, iItemArr, strMsg)
                    ' 处理读取的频率
                    If FrequencyRead = False Then
                        ' The test-set frequency is read once per run, after the first finished
                        ' item whose last reading was above zero. AppStartup._ECD receives that
                        ' column.
                        If iPower > 0 Then      ' 确保有功率时才读取频率 2024/9/12 6:12:17
                            ReadFrequency = TestSetController._879()
                        Else
                            ReadFrequency = 0
                        End If
                        If ReadFrequency <> 0 Then
                            FrequencyRead = True         ' 已经获取过频率值标识
                            AppendStatus("读取的频率为: " & (ReadFrequency / 100000).ToString("F5") & "MHz")
                            AppStartup._ECD(iItemArr)
                        End If
                    End If
                Else
                    ' Both passes ended without finishing. The last reading is shown in red and
                    ' the run is marked failed.
                    AllItemsPassed = False        ' 调试失败了 2024/8/20 下午 01:58:03
                    SetResultCell(False, i, iItemArr, strMsg)
                    AppStartup._ECC(False, i, iItemArr, strMsg)
                End If

                AppendStatus("耗时时间: " & ElapsedSeconds & " 秒")
                AppendStatus(" ")
                StopAdjustTimer()     ' 240802-183701
            End If
        Next

        Return True
L0:
        MsgBox("功率自动调节处理  2024/9/7 16:47:41", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-123332 静噪自动调节处理"
    ' 240803-123332 静噪自动调节处理
    Public Function AdjustSquelchForItem(ByVal iItemSort As Integer, iItemArr As Integer) As Boolean
        Dim iTmp As Integer
        Dim ucVal As Byte
        Dim strInfo As String
        Dim strFre As String        '240809-151109
        Dim strSql As String        '240809-151112
        Dim bOK As Boolean

        Dim strValue As String = ""

        On Error GoTo L0
        ' Repeats the IsItemActive test the caller already made, so a call for an inactive item
        ' does nothing and returns True.
        If IsItemActive(iItemSort, iItemArr) Then
            If iItemSort = 3 Then
                strValue = NarrowSquelchComboBoxes(iItemArr).Text
            Else
                strValue = WideSquelchComboBoxes(iItemArr).Text
            End If

            AppendStatus("开始调节: " & SortNames(iItemSort) & "    " & iItemArr * 10 & "MHz" & "  " & strValue & " uV")
            StartAdjustTimer()
            ' Entering receive with this column's level text goes through the DeviceMode,
            ' ReceiveMode and LastSquelchSetting cache. A failure clears AllItemsPassed and
            ' returns without a grid result.
            If iItemSort = 3 Then       ' 240904-084111
                ' 进入调整窄带
                bOK = EnterNarrowbandReceive(NarrowSquelchComboBoxes(iItemArr).Text)
            Else
                ' 进入调整宽带
                bOK = EnterWidebandReceive(WideSquelchComboBoxes(iItemArr).Text)
            End If

            If bOK = False Then
                AppendStatus("静噪自动调节处理->进入接收窄带/宽带: 失败   2024/9/8 11:25:27")
                AllItemsPassed = False
                Return False
            End If

            ' 240809-150521 调节静噪的频率的实时调节.
            strFre = SquelchFreqCheckBoxes(iItemArr).Text        ' 240808-230221
            strFre = MapFrequencyForModel(strFre)   ' 240904-191902 查看是否替代调试
            If iItemSort = 3 Then       ' 240904-084101
                strSql = frmAutoTest.cboAutoTest_Sql_Narrow_2.Text
            Else
                strSql = frmAutoTest.cboAutoTest_Sql_Wide_2.Text
            End If
            ' The frequency string is the substituted checkbox text passed through
            ' RadioMemory._1079 with "0" and 3, then a dot, then the second-level selector text
            ' followed by "00".
            strFre = RadioMemory._1079(strFre, "0", 3) & "." & strSql & "00"

            ' 240825-124644 国标频率的处理, 把客户输入的数值通过国标频率处理下. 2024/8/25 12:47:35
            If FrequencySign = "+" Then
                ' The frequency is scaled to units of 1/100000 MHz before the offset is applied,
                ' so "400.12500" becomes 40012500 and, with the offset 0 from run start, returns
                ' formatted to five decimals. If the text is not numeric, iTmp keeps its initial 0
                ' and the frequency becomes "000.00000".
                If IsNumeric(strFre) Then
                    iTmp = CInt(CDbl(strFre) * 100000) + FrequencyOffset
                End If
            Else
                If IsNumeric(strFre) Then
                    iTmp = CInt(CDbl(strFre) * 100000) - FrequencyOffset
                End If
            End If
            strFre = Format(iTmp / 100000, "000.00000")

            ' 设置频率
            If frmAutoTest.chkAutoTest_9.Checked = False Then
                ' Only the test-set frequency is set here. A failure returns False without writing
                ' a grid result.
                bOK = TestSetController._873(strFre)
                If bOK = False Then
                    AppendStatus("静噪自动调节处理->设置频率: 失败   2024/9/8 11:25:05")
                    Return False
                End If
            End If
            If iItemSort = 3 Then       ' 240904-084057
                ' The starting squelch value comes from AdjustValueStore._F51 for narrow or _F50
                ' for wide. The second receive call normally changes nothing, because the mode and
                ' level already match the cache.
                ucVal = AdjustValueStore._F51(iItemArr).Value
                EnterNarrowbandReceive(NarrowSquelchComboBoxes(iItemArr).Text)
            Else
                ucVal = AdjustValueStore._F50(iItemArr).Value
                EnterWidebandReceive(WideSquelchComboBoxes(iItemArr).Text)
            End If

            ' BuildCommandFrame is called here and again inside AdjustSquelchLevel. Both calls put
            ' the squelch frequency and mode &H60 or &H61 into CommandBuffer.
            BuildCommandFrame(iItemSort, iItemArr)
            bOK = AdjustSquelchLevel(iItemSort, iItemArr, ucVal)
            ' 调节完成后显示值
            If bOK = False Or RadioProtocol._7C(4) = &HFF Then
                ' A failed exchange or a reply byte _7C(4) of &HFF counts as failure and is shown
                ' as "Fail". Otherwise _7C(4) is shown, logged, and written back to the same
                ' AdjustValueStore entry through frmAdj4816.SafeSetValue.
                AllItemsPassed = False
                SetResultCell(False, iItemSort, iItemArr, "Fail")
                AppStartup._ECC(False, iItemSort, iItemArr, "Fail")
            Else
                strInfo = RadioProtocol._7C(4)
                SetResultCell(True, iItemSort, iItemArr, strInfo)
                AppStartup._ECC(True, iItemSort, iItemArr, "  " & RadioProtocol._7C(4))
                If iItemSort = 3 Then       ' 240904-084101
                    frmAdj4816.SafeSetValue(AdjustValueStore._F51(iItemArr), RadioProtocol._7C(4))
                Else
                    frmAdj4816.SafeSetValue(AdjustValueStore._F50(iItemArr), RadioProtocol._7C(4))
                End If
            End If

            AppendStatus("耗时时间: " & ElapsedSeconds & " 秒")
            AppendStatus(" ")
            StopAdjustTimer()     ' 240802-183701
        End If

        Return True
L0:
        MsgBox("静噪自动调节处理  2024/9/8 8:31:53", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240818-115034 通信 发送   查询"
    ' 240818-115034 通信 发送 查询
    Public Function WaitForHandshake() As Boolean
        Dim iTimeOutTimes As Integer
        Dim j As Integer
        Dim bBootOk As Boolean

        On Error GoTo L0
        AppendStatus("正在检测对讲机串口通信, 请稍候...")
        bBootOk = False
        ' _7B is zeroed first so that a value left from an earlier exchange cannot count as a
        ' reply.
        RadioProtocol._7B = 0     ' 240901-091432
        ' Makes up to 150 rounds. Each sends a frame built with code 250, which sets mode byte
        ' &H10 with no frequency or range bytes, then polls RadioProtocol._6A up to 10 times with
        ' a short wait between polls. Success needs _7B = &H5020 and _7C(5) = 16, the same &H10
        ' that was sent.
        For iTimeOutTimes = 0 To 149 Step 1
            BuildCommandFrame(250, 0)      ' 读取引导码
            RadioProtocol._68()

            For j = 0 To 9 Step 1
                RadioProtocol._6A()
                If RadioProtocol._7B = &H5020 AndAlso RadioProtocol._7C(5) = 16 Then     ' 240905-181612
                    bBootOk = True     ' 收到引导码 2024/9/5 9:22:45
                    Exit For
                End If
                DelayUtil._FC7(5, 1)
            Next
            If bBootOk Then
                Exit For
            End If
        Next

        Return bBootOk
L0:
        MsgBox("2024/9/4 21:36:54", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240806-185853 设置功率值"
    ' 240806-185853 设置功率值
    Public Function SendPowerCommand(bytPwrVal As Byte) As Boolean
        On Error GoTo L0
        ' Only byte 4 changes. The frequency, mode and range bytes from the last BuildCommandFrame
        ' stay in CommandBuffer for the RadioProtocol._68 call.
        SetCommandSquelchByte(bytPwrVal)
        RadioProtocol._68()
        Return True
L0:
        MsgBox("通信:发射功率  2024/9/6 8:32:02", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240808-173812 设置静噪值"
    ' 240808-173812 设置静噪值
    Public Function AdjustSquelchLevel(iItemSort As Integer, iItemArr As Integer, bytSqlVal As Byte) As Boolean
        Dim bRdOk As Boolean
        Dim iTimeCnt As Integer

        On Error GoTo L0
        ' Builds the squelch frame, puts the starting value in byte 4 and calls RadioProtocol._68,
        ' then waits before polling begins.
        BuildCommandFrame(iItemSort, iItemArr)
        SetCommandSquelchByte(bytSqlVal)
        RadioProtocol._68()
        DelayUtil._FC7(100, 1)
        bRdOk = False
        ' After _7B is zeroed, polls up to 500 times with a DelayUtil._FC7(50, 1) wait before each
        ' poll. A reply counts when _7B = &H5020 and _7C(5) is &H60 or &H61, so either squelch
        ' mode is accepted, not only the one just sent. The caller reads the result from _7C(4).
        RadioProtocol._7B = 0     ' 240901-091415
        For iTimeCnt = 0 To 499 Step 1
            DelayUtil._FC7(50, 1)
            RadioProtocol._6A()
            If RadioProtocol._7B = &H5020 AndAlso (RadioProtocol._7C(5) = &H60 Or RadioProtocol._7C(5) = &H61) Then       ' 240828-095502
                ' 窄带  宽带
                bRdOk = True
                Exit For
            End If
        Next

        Return bRdOk
L0:
        MsgBox("通信:调节静噪  2024/9/8 8:55:13", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240809-102809 让硬件退出发射模式"
    ' 240809-102809 让硬件退出发射模式
    Public Function StopTransmit() As Boolean
        On Error GoTo L0
        ' Code 5 makes BuildCommandFrame skip the frequency and range bytes and set only mode byte
        ' &HA0. This returns True unless an error occurs, and it does not wait for any reply.
        BuildCommandFrame(5, 0)
        RadioProtocol._68()
        Return True
L0:
        MsgBox("通信:退出发射  2024/9/6 8:32:02", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240809-102819 让硬件保存调试参数"
    ' 240809-102819 让硬件保存调试参数
    Public Function SaveDebugParameters() As Boolean
        On Error GoTo L0
        ' Code 6 sets only mode byte &HB0 and keeps the other frame bytes from earlier calls. No
        ' reply is awaited.
        BuildCommandFrame(6, 0)
        RadioProtocol._68()
        Return True
L0:
        MsgBox("通信:保存调试参数  2024/9/6 9:06:02", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240809-102829 让硬件重启对讲机"
    ' 240809-102829 让硬件重启对讲机
    Public Function RebootRadio() As Boolean
        On Error GoTo L0
        ' Code 7 sets only mode byte &HC0. No reply is awaited before RunAutoTestSequence closes
        ' the port.
        BuildCommandFrame(7, 0)
        RadioProtocol._68()
        Return True
L0:
        MsgBox("通信:重启对讲机  2024/9/6 9:07:04", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240802-180221 让综合重新开机 2024/9/5 5:57:40"
    ' 240802-180221 让综合重新开机
    Public Function RestartTestSet() As Boolean
        Dim bOK As Boolean

        On Error GoTo L0
        ' On success the cache is reset to receive (1) with no band (0), so the next transmit
        ' request and the next narrow or wide request go to the test set again. On failure the
        ' cache is left unchanged.
        bOK = TestSetController._867()
        If bOK = False Then
            AppendStatus("重启综测: 失败!")
        Else
            AppendStatus("重启综测: 成功!")
            DeviceMode = 1            '240718-181330
            ReceiveMode = 0            ' 240725-131101
        End If

        Return bOK
L0:
        MsgBox("2024/9/5 6:27:20", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-202010 硬件进入发射状态 2024/9/5 5:55:55"
    ' 240803-202010 硬件进入发射状态
    Public Function EnterTransmitState() As Boolean
        Dim iPlayIndex As Integer
        Dim bOK As Boolean

        On Error GoTo L0
        ' Makes two attempts. An attempt skips the test-set call when DeviceMode is already 2. A
        ' failed call restarts the test set, which sets DeviceMode to 1, so the second attempt
        ' calls TestSetController._86D again; the last attempt's result is returned.
        For iPlayIndex = 0 To 1 Step 1
            bOK = True
            If DeviceMode <> 2 Then
                bOK = TestSetController._86D()
                If bOK Then
                    DeviceMode = 2            '240718-181330
                    ReceiveMode = 0            ' 240725-131101
                Else
                    AppendStatus("进入发射状态: 失败! 正在重启综测!")
                    RestartTestSet()
                End If
            End If
            If bOK Then
                Exit For
            End If
        Next

        Return bOK
L0:
        MsgBox("2024/9/5 5:55:16", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-202020 硬件进入接收状态"
    ' 240803-202020 硬件进入接收状态
    Public Function EnterReceiveState() As Boolean
        Dim iPlayIndex As Integer
        Dim bOK As Boolean

        On Error GoTo L0
        ' A checked chkAutoTest_9 bypasses the test set and reports success.
        If frmAutoTest.chkAutoTest_9.Checked Then
            bOK = True
        Else
            ' Same two-attempt scheme as EnterTransmitState, with mode 1. A successful
            ' RestartTestSet already sets DeviceMode to 1, so the second attempt then skips the
            ' call and reports success.
            For iPlayIndex = 0 To 1 Step 1
                bOK = True
                If DeviceMode <> 1 Then
                    bOK = TestSetController._86C()
                    If bOK Then
                        DeviceMode = 1            '240718-181330
                        ReceiveMode = 0            ' 240725-131101
                    Else
                        AppendStatus("进入接收状态: 失败! 正在重启综测!")
                        RestartTestSet()
                    End If
                End If
                If bOK Then
                    Exit For
                End If
            Next

        End If

        Return bOK
L0:
        MsgBox("2024/9/5 5:54:24", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-202120 硬件进入双工状态"
    ' 240803-202120 硬件进入双工状态
    Public Function EnterDuplexState() As Boolean
        Dim iPlayIndex As Integer
        Dim bOK As Boolean

        On Error GoTo L0
        ' Same two-attempt scheme with mode 3 and TestSetController._86E. Unlike
        ' EnterReceiveState, chkAutoTest_9 is not consulted here.
        For iPlayIndex = 0 To 1 Step 1
            bOK = True
            If DeviceMode <> 3 Then
                bOK = TestSetController._86E()
                If bOK Then
                    DeviceMode = 3            '240718-181330
                    ReceiveMode = 0            ' 240725-131101
                Else
                    AppendStatus("进入双工状态: 失败! 正在重启综测!")
                    RestartTestSet()
                End If
            End If
            If bOK Then
                Exit For
            End If
        Next

        Return bOK
L0:
        MsgBox("2024/9/6 10:50:32", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240818-121021 硬件进入窄带状态"
    ' 240803-202130 硬件进入接收窄带状态
    Public Function EnterNarrowbandReceive(strSqlSet As String) As Boolean
        Dim bOK As Boolean
        Dim iPlayIndex As Integer

        On Error GoTo L0
        ' Receive mode is ensured first. The narrow call is skipped when ReceiveMode is already 1
        ' and the level text equals LastSquelchSetting.
        bOK = EnterReceiveState()
        If bOK Then
            For iPlayIndex = 0 To 1 Step 1
                bOK = True
                If (ReceiveMode <> 1) Or (LastSquelchSetting <> strSqlSet) Then
                    ' After a successful change the cache is updated and a DelayUtil._FC7(500, 1)
                    ' wait follows. After a failure the cache still differs, so the second attempt
                    ' always calls again, following a test-set restart.
                    bOK = TestSetController._871(strSqlSet)
                    If bOK Then
                        DeviceMode = 1            '240718-181330
                        ReceiveMode = 1            ' 240725-131101
                        LastSquelchSetting = strSqlSet
                        DelayUtil._FC7(500, 1)
                    Else
                        AppendStatus("进入接收窄带: 失败! 正在重启综测!")
                        RestartTestSet()
                    End If
                End If
                If bOK Then
                    Exit For
                End If
            Next
        End If

        Return bOK
L0:
        MsgBox("2024/9/5 6:38:51", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240827-085848 硬件进入宽带状态"
    ' 240803-202130 硬件进入接收宽带状态
    Public Function EnterWidebandReceive(strSqlSet As String) As Boolean
        Dim bOK As Boolean
        Dim iPlayIndex As Integer

        On Error GoTo L0
        ' Mirror of EnterNarrowbandReceive with ReceiveMode 2 and TestSetController._872.
        ' Switching between narrow and wide always triggers a call, because ReceiveMode differs.
        bOK = EnterReceiveState()
        If bOK Then
            For iPlayIndex = 0 To 1 Step 1
                bOK = True
                If (ReceiveMode <> 2) Or (LastSquelchSetting <> strSqlSet) Then
                    bOK = TestSetController._872(strSqlSet)
                    If bOK Then
                        DeviceMode = 1            '240718-181330
                        ReceiveMode = 2            ' 240725-131101
                        LastSquelchSetting = strSqlSet    ' 240827-105501
                        DelayUtil._FC7(500, 1)
                    Else
                        AppendStatus("进入接收宽带: 失败! 正在重启综测!")
                        RestartTestSet()
                    End If
                End If

                If bOK Then
                    Exit For
                End If
            Next
        End If

        Return bOK
L0:
        MsgBox("2024/9/5 6:35:53", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240805-123732 准备进入调试页面初次进入比较慢,先跳到其它页面, 在调节前再"
    ' 240805-123732 准备进入调试页面初次进入比较慢,先跳到其它页面, 在调节前再
    Public Function SwitchAdjustPages() As Boolean
        On Error GoTo L0
        AppendStatus(" ")
        AppendStatus("正在切换调试模式的页面! 初次切换比较慢,请稍候...")
        ' Pages are visited in the order squelch, high, mid, low, each only when its row is
        ' checked. Each later block selects a tcAdj4816_5 page again, so the last checked power
        ' row decides which page stays selected. tcAdj4816_4 ends on page 0 whenever any power row
        ' is checked.
        If frmAutoTest.chkAutoTest_5.Checked Or frmAutoTest.chkAutoTest_6.Checked Then
            AppendStatus("    正在切换静噪页面,请稍候...")
            DelayUtil._FC7(5, 1)
            frmAdj4816.tcAdj4816_4.SelectedTab = frmAdj4816.tcAdj4816_4.TabPages(1)
        End If

        If frmAutoTest.chkAutoTest_4.Checked Then
            frmAdj4816.tcAdj4816_4.SelectedTab = frmAdj4816.tcAdj4816_4.TabPages(0)
            AppendStatus("    正在切换高功率页面,请稍候...")
            DelayUtil._FC7(5, 1)
            frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(0)
        End If

        If frmAutoTest.chkAutoTest_3.Checked Then
            frmAdj4816.tcAdj4816_4.SelectedTab = frmAdj4816.tcAdj4816_4.TabPages(0)
            AppendStatus("    正在切换中功率页面,请稍候...")
            DelayUtil._FC7(5, 1)
            frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(1)        ' 240805-001802 处理时间比较长.
        End If

        If frmAutoTest.chkAutoTest_2.Checked Then
            frmAdj4816.tcAdj4816_4.SelectedTab = frmAdj4816.tcAdj4816_4.TabPages(0)
            AppendStatus("    正在切换低功率页面,请稍候...")
            DelayUtil._FC7(5, 1)
            frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(2)        ' 240805-001802 处理时间比较长.
        End If

        Return True
L0:
        MsgBox("2024/9/5 16:09:02", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240827-145658 设备初始化GPIB 2024/9/4 9:36:20"
    ' 240827-145658 设备初始化GPIB
    Public Function InitGpibDevice() As Boolean
        Dim bInitOk As Boolean
        Dim bAddrOk As Boolean
        Dim strDefPrimeAddr As String
        Dim iUsedCnt As Integer

        Dim loopII As Integer
        Dim ucValNow As Byte
        Dim ucPrimarySet() As Byte
        ' ReDim with bound 30 gives 31 slots, so ucPrimarySet.Count is 31 and the addresses tried
        ' are 0 to 30.
        ReDim ucPrimarySet(30)      ' 最大30
        Dim strErrInf As String
        Dim dIdTime As Double

        Dim bDefOk As Boolean

        On Error GoTo L0
        bDefOk = False
        ' The stored address is used when it is numeric and below 31; otherwise it falls back to
        ' 14. A numeric text outside 0–255 cannot become a Byte, so it ends in the error handler.
        strDefPrimeAddr = SettingsStore._1124("Soft_Cfg", "AutoAdjGpibMainAddr")
        If IsNumeric(strDefPrimeAddr) Then
            ucValNow = strDefPrimeAddr
            If ucValNow >= ucPrimarySet.Count Then bDefOk = True
        Else
            bDefOk = True
        End If
        If bDefOk Then
            ' 默认主地址
            ucValNow = 14
        End If
        frmAutoTest.lblAutoTest_2.Text = ucValNow

        ' The candidate list is the preferred address first, then 0–30 without it, 31 entries in
        ' all. A stored 5, for example, gives 5, 0, 1, 2, 3, 4, 6 and so on up to 30.
        ucPrimarySet(0) = ucValNow
        iUsedCnt = 1
        For loopII = 0 To ucPrimarySet.Count - 1
            If loopII <> ucPrimarySet(0) Then
                ucPrimarySet(iUsedCnt) = loopII
                iUsedCnt += 1
            End If
        Next

        AppendStatus("正在查找设备,请稍候...")
        DelayUtil._FC7(10, 1)
        strErrInf = "ErrNo 0"

        bInitOk = False

        ' 240913-232512 连续初始化GPIB地址 2024/9/13 23:25:19
        For loopII = 0 To ucPrimarySet.Count - 1
            ' Each candidate is probed with TestSetController._863 and timed. A hit logs the model
            ' from TestSetController._87E, stores the address if it differs from the preferred
            ' one, and unchecks chkAutoTest_7. A miss continues only while chkAutoTest_7 is
            ' checked, so by default only the preferred address is tried.
            Dim swRunTime As Stopwatch = Stopwatch.StartNew
            ' strErrInf records the last step reached, so the error message can say where the
            ' search stopped and at which address.
            strErrInf = "ErrNo 1"
            frmAutoTest.lblAutoTest_2.Text = ucPrimarySet(loopII)
            strErrInf = "ErrNo 2"
            AppendStatus("查找设备主地址: " & ucPrimarySet(loopII))     ' 240906-231232 
            DelayUtil._FC7(10, 1)       ' 240910-173825
            strErrInf = "ErrNo 2-0"

            bAddrOk = TestSetController._863(ucPrimarySet(loopII))   ' 240905-184403
            strErrInf = "ErrNo 3"
            swRunTime.Stop()
            dIdTime = swRunTime.ElapsedMilliseconds / 1000
            Dim strElapsedTime As String = dIdTime.ToString("F2")
            If bAddrOk = False Then
                AppendStatus("查找设备主地址: " & ucPrimarySet(loopII) & " 的耗时时间: " & strElapsedTime & " 秒 查找超时!")
            Else
                AppendStatus("综测型号: " & TestSetController._87E)
                If ucValNow <> ucPrimarySet(loopII) Then
                    SettingsStore._1125("Soft_Cfg", "AutoAdjGpibMainAddr", CStr(ucPrimarySet(loopII)))
                End If
                frmAutoTest.chkAutoTest_7.Checked = False
                bInitOk = True
                Exit For
            End If

            If frmAutoTest.chkAutoTest_7.Checked = False Then
                AppendStatus("打勾 允许查找GPIB, 但耗时约 75秒!")
                Exit For
            End If
        Next

        Return bInitOk
L0:
        MsgBox("初始化GPIB设备出错! 2024/9/4 20:59:17 " & strErrInf & "  Addr:" & ucPrimarySet(loopII) _
               , MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-203142 读出当前的功率值"
    ' 240803-203142 读出当前的功率值
    Public Function ReadPowerValue() As Integer
        Dim iPower As Integer

        On Error GoTo L0
        ' With chkAutoTest_9 checked, a single reading is returned. Otherwise an in-range first
        ' reading is replaced by a second one, which may itself fall outside; an out-of-range
        ' first reading is returned as it is. An error returns 0.
        If frmAutoTest.chkAutoTest_9.Checked Then
            iPower = TestSetController._866()
        Else
            iPower = TestSetController._866()
            If (TargetRange(0) <= iPower) AndAlso (iPower <= TargetRange(1)) Then
                iPower = TestSetController._866()
            End If
        End If

        Return iPower
L0:
        MsgBox("读取功率出错! 240829-203208", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return 0
    End Function
#End Region

#Region "240803-204420 设置当前功率扩展范围"
    ' 240803-204420 设置当前功率扩展范围
    Public Function SetPowerRange(iPwrAdjNowDat As Integer, iPwrAdjRange As Integer) As Boolean
        Dim iAdjOffset As Integer

        On Error GoTo L0
        ' 范围上升下降的范围不一样
        If iPwrAdjRange = 0 Then
            ' Opens the lower bound one sixth of the distance down toward 0, with the step clamped
            ' to 3–25. From 120 the step is 120\6 = 20, so the bound is 100. From 2 the step is
            ' raised to 3, which is not below 2, so the bound stops at 0.
            iAdjOffset = (iPwrAdjNowDat - 0) \ 6
            If (iAdjOffset < 3) Then
                iAdjOffset = 3
            ElseIf (iAdjOffset > 25) Then
                iAdjOffset = 25
            End If

            If iAdjOffset < iPwrAdjNowDat Then
                PowerRange(0) = iPwrAdjNowDat - iAdjOffset
            Else
                PowerRange(0) = 0
            End If
        ElseIf iPwrAdjRange = 1 Then
            ' Opens the upper bound one sixth of the room toward 255, clamped the same way. From
            ' 120 the step is 135\6 = 22, so the bound is 142. From 250 the step is 3 and the
            ' bound is 253; from 254 the bound stops at 255.
            iAdjOffset = (255 - iPwrAdjNowDat) \ 6
            If (iAdjOffset < 3) Then
                iAdjOffset = 3
            ElseIf (iAdjOffset > 25) Then
                iAdjOffset = 25
            End If

            If iAdjOffset < (255 - iPwrAdjNowDat) Then
                PowerRange(1) = iPwrAdjNowDat + iAdjOffset
            Else
                PowerRange(1) = 255
            End If
        End If

        Return True
L0:
        MsgBox("调节功率:设置调节范围出错! 2024/9/4 11:47:49", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240824-163353 取出当前功率调节值 2024/9/8 8:38:18"
    ' 240824-163353 取出当前功率调节值 2024/9/8 8:38:18
    Public Function GetPowerAdjustValue(iItemSort As Integer, iItemArr As Integer) As Integer
        Dim iPwrAdjNowDat As Integer

        On Error GoTo L0
        ' Rows map to AdjustValueStore._F4F (row 0), _F4E (row 1) and _F4D (row 2), each indexed
        ' by column. Any other row yields 0.
        If iItemSort = 2 Then
            iPwrAdjNowDat = AdjustValueStore._F4D(iItemArr).Value
        ElseIf iItemSort = 1 Then
            iPwrAdjNowDat = AdjustValueStore._F4E(iItemArr).Value
        ElseIf iItemSort = 0 Then
            iPwrAdjNowDat = AdjustValueStore._F4F(iItemArr).Value       ' 高功  中功  低功
        Else
            iPwrAdjNowDat = 0
        End If

        Return iPwrAdjNowDat
L0:
        MsgBox("取出:当前功率调节值    2024/9/8 9:35:22", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return 0
    End Function
#End Region

#Region "240803-204622 设置调节,确保调节能进来 获取功率值,设置功率调节范围"
    ' 240803-204622 在取得调节功率的范围的基础上再扩展一段,确保调节能进来 获取功率值,设置功率调节范围
    Public Function NarrowPowerRange(ByVal iRangeHl As Integer, iItemSort As Integer, iItemArr As Integer) As Boolean
        Dim bCmpRange As Boolean
        Dim iPwrAdjRange As Integer
        Dim iAdjBalance As Integer

        On Error GoTo L0
        bCmpRange = True
        ' Works from the value just sent. Bounds still at -1 are first opened around that value
        ' with SetPowerRange.
        iAdjBalance = GetPowerAdjustValue(iItemSort, iItemArr)
        If PowerRange(0) = -1 Then
            SetPowerRange(iAdjBalance, 0)
        End If
        If PowerRange(1) = -1 Then
            SetPowerRange(iAdjBalance, 1)
        End If
        ' Direction 0 (reading too low) makes the current value the new lower bound; direction 1
        ' makes it the new upper bound. If fewer than 2 steps remain between the bounds, the
        ' opposite bound is reopened away from the current value. For example, bounds 130–131 with
        ' 131 too low become 131–151, giving 141 next.
        If iRangeHl = 0 Then
            PowerRange(0) = iAdjBalance
            iPwrAdjRange = PowerRange(1) - PowerRange(0)
            If iPwrAdjRange < 2 Then
                SetPowerRange(iAdjBalance, 1)
            End If
        Else
            PowerRange(1) = iAdjBalance
            iPwrAdjRange = PowerRange(1) - PowerRange(0)
            If iPwrAdjRange < 2 Then
                SetPowerRange(iAdjBalance, 0)
            End If
        End If
        ' The midpoint becomes the next value through frmAdj4816.SafeSetValue on the row's
        ' AdjustValueStore entry, which GetPowerAdjustValue reads on the next step. Example: 120
        ' too low turns bounds 100–142 into 120–142 and gives 131; if 131 is then too high, the
        ' bounds become 120–131 and the next value is 125.
        iAdjBalance = (PowerRange(0) + PowerRange(1)) \ 2
        If bCmpRange Then
            If iItemSort = 2 Then
                frmAdj4816.SafeSetValue(AdjustValueStore._F4D(iItemArr), iAdjBalance)   ' 中间值  240805-005732
            ElseIf iItemSort = 1 Then
                frmAdj4816.SafeSetValue(AdjustValueStore._F4E(iItemArr), iAdjBalance)   ' 中间值  240805-005732
            ElseIf iItemSort = 0 Then
                frmAdj4816.SafeSetValue(AdjustValueStore._F4F(iItemArr), iAdjBalance)           ' 中间值  240805-005732
            End If
        End If
        ' Returns False only when the window is still narrower than 2 and lies within 2 of either
        ' end of 0–255. AdjustPowerForItem then ends the pass.
        If PowerRange(1) - PowerRange(0) < 2 AndAlso (PowerRange(0) <= 2 Or (255 - PowerRange(1)) <= 2) Then
            bCmpRange = False
        End If

        Return bCmpRange
L0:
        MsgBox("240830-083108", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240801-101213 设置频率"
    ' 240801-101213 设置频率
    '      240807-115802 改变默认频率
    Public Function BuildCommandFrame(iItemSort As Integer, iItemArr As Integer) As Boolean
        Dim bOK As Boolean
        Dim strFre As String
        Dim strReal As String

        On Error GoTo L0
        bOK = True
        ' The defaults "400" and "00000" are what an unrecognised row code builds its frame with,
        ' after its error message.
        strFre = "400"          ' 240807-115802 改变默认频率
        strReal = "00000"       ' 240808-093802 保证一定有无效
        ' Rows 0–2 take the whole-megahertz text from PowerCheckBoxes at column, column + 100 or
        ' column + 200, and the fraction from cboAutoTest_Power_SftFre. Rows 3–4 use
        ' SquelchFreqCheckBoxes with the narrow or wide second-level selector. "00" is appended to
        ' the selector text in every case.
        If iItemSort = 0 Then
            strFre = PowerCheckBoxes(iItemArr).Text    ' Frequency
            strReal = frmAutoTest.cboAutoTest_Power_SftFre.Text & "00"       ' 240809-123422
        ElseIf iItemSort = 1 Then
            strFre = PowerCheckBoxes(iItemArr + 100).Text    ' Frequency
            strReal = frmAutoTest.cboAutoTest_Power_SftFre.Text & "00"       ' 240809-123422
        ElseIf iItemSort = 2 Then
            strFre = PowerCheckBoxes(iItemArr + 200).Text    ' Frequency
            strReal = frmAutoTest.cboAutoTest_Power_SftFre.Text & "00"       ' 240809-123422
        ElseIf iItemSort = 3 Then
            strFre = SquelchFreqCheckBoxes(iItemArr).Text    ' Frequency
            strReal = frmAutoTest.cboAutoTest_Sql_Narrow_2.Text & "00"       ' 240809-123422
        ElseIf iItemSort = 4 Then
            strFre = SquelchFreqCheckBoxes(iItemArr).Text    ' Frequency
            strReal = frmAutoTest.cboAutoTest_Sql_Wide_2.Text & "00"        ' 240809-123422
        ElseIf iItemSort = 5 Or iItemSort = 6 Or iItemSort = 7 Or iItemSort = 250 Then
            ' Codes 5, 6, 7 and 250 carry no frequency. Bytes 0–3 and 8–11 keep whatever an
            ' earlier call put there, and only byte 5 changes.
            bOK = False         ' 不设置频率
        Else
            MsgBox("Error: 240828-194808", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        End If
        ' Model substitution runs for every code, including those that carry no frequency.
        strFre = MapFrequencyForModel(strFre)   ' 240904-191902 查看是否替代调试
        strReal = RadioMemory._1079(strReal, "0", 5)
        ' 240808-093901 调节静噪时, 使用实时按钮,而不是调试信息.
        If bOK Then
            ' The three-character whole part and the five-character fraction are joined as strFre
            ' & strReal, with no dot. RadioConfig.ParseFrequencyToLong then reads the result with
            ' "RxFre".
            strFre = RadioMemory._1079(strFre, "0", 3)
            strFre = strFre & strReal
            Dim lngFre As Long
            lngFre = RadioConfig.ParseFrequencyToLong(strFre, "RxFre")       ' Trx Bit
            ' A parse result of zero is replaced by 40000000 after a message, so the frame always
            ' carries a non-zero frequency.
            If lngFre = 0 Then
                lngFre = 40000000            ' 频率不能为0 2024/8/23 1:06:24
                MsgBox("Error: 240828-200108", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
            End If
            RadioConfig.WriteFrequencyBytes(lngFre)

            ' After RadioConfig.WriteFrequencyBytes, DelayUtil._FEA(3) down to _FEA(0) are copied
            ' into bytes 0–3 in that reversed index order.
            CommandBuffer(0) = DelayUtil._FEA(3)
            CommandBuffer(1) = DelayUtil._FEA(2)
            CommandBuffer(2) = DelayUtil._FEA(1)
            CommandBuffer(3) = DelayUtil._FEA(0)
        End If
        ' The mode byte is &H50–&H52 for rows 0–2 and &H60–&H61 for rows 3–4. Codes 5, 6, 7 and
        ' 250 give &HA0, &HB0, &HC0 and &H10.
        If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
            CommandBuffer(5) = &H50 + iItemSort      ' 设置模式
        ElseIf iItemSort = 3 Or iItemSort = 4 Then
            CommandBuffer(5) = &H60 + (iItemSort - 3)     ' 240809-084204 设置模式 
        ElseIf iItemSort = 5 Then
            CommandBuffer(5) = &HA0      ' 国标 240830-122054
        ElseIf iItemSort = 6 Then
            CommandBuffer(5) = &HB0      ' VFO 240830-122054
        ElseIf iItemSort = 7 Then
            CommandBuffer(5) = &HC0      ' Mystic 240830-122054
        ElseIf iItemSort = 250 Then
            CommandBuffer(5) = &H10      ' 发射
        Else
            MsgBox("Error: 240828-193608", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        End If

        If bOK Then
            ' TargetRange words are stored little-endian: 420 (&H1A4) becomes &HA4, &H01, and 430
            ' (&H1AE) becomes &HAE, &H01.
            CommandBuffer(8) = TargetRange(0) Mod &H100
            CommandBuffer(9) = (TargetRange(0) >> 8) Mod &H100
            CommandBuffer(10) = TargetRange(1) Mod &H100
            CommandBuffer(11) = (TargetRange(1) >> 8) Mod &H100
        End If

        Return True
L0:
        MsgBox("240828-190408", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-192340 设置调节静噪 功率值"
    ' 240803-192340 设置调节静噪 功率值
    Public Function SetCommandSquelchByte(ByVal bytPwrSqlVal As Byte) As Boolean
        On Error GoTo L0
        ' Byte 4 carries the value being tried, for power or for squelch. It is the only byte
        ' SendPowerCommand changes between steps.
        CommandBuffer(4) = bytPwrSqlVal
        Return True
L0:
        MsgBox("240828-190508", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240803-204720 设置读取功率的结果"
    ' 240803-204720 设置读取功率的结果
    Public Function SetCommandReadValue(ByVal iDeviceRdDat As Integer) As Boolean
        On Error GoTo L0
        ' Stored little-endian, so 1234 (&H04D2) is written as &HD2 and then &H04.
        CommandBuffer(6) = iDeviceRdDat Mod &H100            ' 低8位
        CommandBuffer(7) = (iDeviceRdDat >> 8) Mod &H100     ' 高8位
        Return True
L0:
        MsgBox("240828-190608", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240804-003732 写入调试参数"
    ' 240804-003732 写入调试参数
    Public Function WriteDebugParams() As Boolean
        On Error GoTo L0
        ' For the USBCDC image the write through AdjustValueStore._F35 is skipped and success is
        ' still reported. For any other image a False result stops the caller's run before the
        ' port is opened.
        If (RadioConfig.ImageFileName <> "USBCDC") Then
            AppendStatus("正在写入调试参数, 请稍候...")
            If AdjustValueStore._F35() = False Then
                AppendStatus("写入调试参数: 失败!")
                Return False
            End If
        End If
        AppendStatus("写入调试参数: 成功!")
        AppendStatus("")

        Return True
L0:
        AppendStatus("批写数据: 失败!")
        Return False
    End Function
#End Region

#Region "240804-005652 打开发射串口"
    ' 240804-005652 打开发射串口
    Public Function OpenCommPort() As Boolean
        Dim iRet As Integer

        On Error GoTo L0
        ' On the USBCDC path the port is searched for only while UsbSerialPort._9C2 is empty, so
        ' after one successful search its name is reused. UsbSerialPort._9B8(1500) must return 1
        ' or 2 before _9B9 opens the port.
        If RadioConfig.ImageFileName = "USBCDC" Then
            If UsbSerialPort._9C2 = "" Then
                ' 检测编程器是否存在,以确定具体的串口,应该只要查找一次.
                If UsbSerialPort._9B7() = False Then
                    AppendStatus("查找通信端口: 失败!")
                    Return False
                Else
                    AppendStatus("查找通信端口: 成功! 串口号为: " & UsbSerialPort._9C2)
                End If
            End If

            iRet = UsbSerialPort._9B8(1500)        '  .2024/8/25 8:10:13 2024/9/12 7:42:46
            If (iRet = 2 Or iRet = 1) = False Then
                AppendStatus("设置通信端口: 失败!")
                Return False
            Else
                If UsbSerialPort._9B9() = False Then
                    AppendStatus("打开通信端口: 失败!")
                    Return False
                End If
            End If
            ' ********************************************************************
            ' 240825-190749 通讯还是用串口加收发引导码的方式
            ' ********************************************************************
        Else
            ' On the serial path a closed port is opened through PortList._100F. An already open
            ' frmPcCom.comCommun only has its BaudRate set to PortList._102F, the value
            ' RunAutoTestSequence sets for the special model.
            If frmPcCom.comCommun.IsOpen = False Then
                If PortList._100F() = False Then        ' 打开串口
                    AppendStatus(ResourceStrings._1119(54))
                    RadioMemory._108A(ResourceStrings._1119(54))
                    Return False
                End If
            Else
                frmPcCom.comCommun.BaudRate = PortList._102F
            End If

        End If
        AppendStatus("打开通信端口: 成功!")
        AppendStatus("")
        Return True
L0:
        AppendStatus("打开通信端口: 失败!")
        Return False
    End Function
#End Region

#Region "240804-005702 关闭发射串口"
    ' 240804-005702 关闭发射串口
    Public Function CloseCommPort() As Boolean
        On Error GoTo L0
        ' Uses the same image-name test as OpenCommPort to close whichever kind of port was
        ' opened. The port name stays in _9C2 for reuse on the next run.
        If RadioConfig.ImageFileName = "USBCDC" Then
            If UsbSerialPort._9BA() = False Then
                AppendStatus("关闭串口: 失败!")
                Return False
            Else
                AppendStatus("关闭串口: 成功! 串口号为: " & UsbSerialPort._9C2)
            End If
        Else
            If PortList._1010() = False Then           '240203-134761-51 关闭串口
                AppendStatus("关闭串口: 失败!")
                Return False
            End If
        End If

        AppendStatus("关闭通信端口: 成功!")
        AppendStatus("")

        Return True
L0:
        AppendStatus("关闭通信端口: 失败!")
        Return False
    End Function
#End Region

#Region "240922-173858 初始化默认调试参数"
    ' 240922-173858 初始化防打勾乱
    Public Function ApplyDefaultTables() As Boolean
        Dim j As Integer
        Dim lngRamAddrOffset As Integer

        Dim bytPowerDef() As Byte = {20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 20, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 100, 0, 130, 0, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 174, 1, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 200, 0, 230, 0, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 164, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 144, 1, 174, 1, 100, 0, 130, 0, 200, 0, 230, 0, 144, 1, 174, 1, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 0, 0, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 253, 255, 255, 255, 255, 255, 255, 255, 253, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 0, 0, 0, 0, 0, 255, 1, 0, 0, 255, 3, 20, 1, 3, 20, 1, 0, 0, 0, 0, 0, 255, 1, 0, 192, 255, 255, 255, 15, 0, 0, 0, 0, 240, 31, 0, 0, 252, 255, 255, 255, 0, 0, 0, 0, 0, 255, 1, 0, 192, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255}

        On Error GoTo L0
        ' 先全部初始化, 再设置参数值 2024/8/30 23:51:08
        lngRamAddrOffset = ADDR_FIR_Config_Para
        ' Defaults are copied when the marker byte at &H852 is not &H5A, or when the byte at &H300
        ' is 200 or more. The marker is then set, so the copy is not repeated until one of those
        ' conditions holds again.
        If (RadioMemory._10C3(lngRamAddrOffset + &H852) <> &H5A) Or (RadioMemory._10C3(lngRamAddrOffset + &H300) >= 200) Then
            ' The table is written byte by byte from offset &H300, the start of the narrow squelch
            ' bytes that LoadAllSettings reads, over the table's whole length. Any earlier values
            ' in that span are replaced.
            For j = 0 To bytPowerDef.Count - 1
                RadioMemory._10C3(lngRamAddrOffset + &H300 + j) = bytPowerDef(j)
            Next
            RadioMemory._10C3(lngRamAddrOffset + &H852) = &H5A
        End If
        Return True
L0:
        MsgBox("2024/9/22 17:18:02", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
#End Region

#Region "240902-000813 国标过次加100K"
    ' 240902-000813 按机型替换调试频率
    Public Function MapFrequencyForModel(strFre As String) As String
        On Error GoTo L0
        ' Substitutions apply only while chkAutoTest_8 is checked, and they compare the whole
        ' text. "470" becomes "477" for the first model group, but a text such as "0470" passes
        ' through unchanged.
        If RadioConfig.ModelName2 = "Uniden_UH55" Or RadioConfig.ModelName2 = "Uniden_UH65" Or RadioConfig.ModelName2 = "Uniden_ADV25" Then
            If frmAutoTest.chkAutoTest_8.Checked Then
                If strFre = "470" Then
                    strFre = "477"
                End If
            End If

        ElseIf RadioConfig.ModelName2 = "Uniden_UH55_UJ_YT001" Then
            If frmAutoTest.chkAutoTest_8.Checked Then
                If strFre = "420" Then
                    strFre = "422"
                End If
            End If

        Else
            ' All other models map "130" to "136" and "180" to "174". Any other text passes
            ' through unchanged.
            If frmAutoTest.chkAutoTest_8.Checked Then
                If strFre = "130" Then
                    strFre = "136"
                End If
                If strFre = "180" Then
                    strFre = "174"
                End If
            End If

        End If

        Return strFre
L0:
        MsgBox("2024/9/23 10:49:18", MsgBoxStyle.Critical, ResourceStrings._1119(AUTO_TEST_ITEM_TOTAL))
        ' On error the text held at that moment is returned, so callers always get a string to
        ' build a frame from.
        Return strFre
    End Function
#End Region

End Module
