' Fills the module-wide gi* address globals that say where each region sits in the radio's memory
' image. The layout is chosen from gstrMcuSort and, on the third path, from gi_RADIO_MODEL, the
' configured ID bytes, the live ID low byte and one byte of gbytMcuFlash. AddrInitOp has three
' paths: a fixed LYCG003 layout, a 400K layout for "01A", and a path that first works out a
' chip-size key, then applies the matching code-region block and a shared set of data-region
' addresses. gbytMcuFlash and the ID bytes must be loaded before the call, and code that reads the
' gi* addresses should run after it. Any global a branch does not assign keeps its earlier value.
Partial Module modChannel

    ''' <summary>
    ''' 地址实例化
    ''' </summary>
    Public Function AddrInitOp() As Boolean
        ' Set only at the end and never cleared, so the function returns True whichever branch
        ' ran. An unrecognised gstrMcuSort falls to the Else path and is also reported as True.
        Dim bln_return As Boolean
        ' Chip-size key that picks one of the code-region blocks in the Else path: "128K", "36K",
        ' "64K" or "PY040_128K". In the "01A" path it is fixed to "400K".
        Dim strMCU_ChipSort As String
        ' True when the configured model and ID bytes match one of the listed combinations. Only
        ' then does the DMR flag choose between the 36K and 64K layouts.
        Dim bln32KBootFlag As Boolean
        ' It starts False, so a live ID byte matching no variant reads as non-DMR.
        Dim blnDmrFlag As Boolean

        '"LYCG003" External Memory Structure（8Mb Bytes）

        ' 0x0000-0x13ff 5K Bytes    -->Code Region

        ' MCU地址实例化
        If gstrMcuSort = "LYCG003" Then

            ' The code space runs from 0 to 65535. The IAP area 0–5119 (&H13FF) and the app area
            ' 5120 (&H1400)–65535 split it with no gap.
            giMCU_ADDR_START = 0
            giMCU_ADDR_END = &HFFFF

            ' APP地址实例
            giAPP_ADDR_START = &H1400
            giAPP_ADDR_END = &HFFFF

            ' APP ID地址实例
            giAPP_ID_ADDR_START = APP_ID_ADDR_START_64_512K
            ' The ID and version fields come from _64_512K constants. The app check range below is
            ' written as literals, while the IAP check uses constants.
            giAPP_ID_ADDR_END = APP_ID_ADDR_END_64_512K

            ' APP VERSION地址实例
            giAPP_VER_ADDR_START = APP_VER_ADDR_START_64_512K
            giAPP_VER_ADDR_END = APP_VER_ADDR_END_64_512K

            ' APP CHECK地址实例
            giAPP_CHK_ADDR_START = 65534
            ' The check field is the last two bytes of the app area, 65534 (&HFFFE) to 65535; the
            ' start is written in decimal here.
            giAPP_CHK_ADDR_END = &HFFFF

            ' 厂家参数IAP地址实例
            giIAP_ADDR_START = 0
            ' IAP ends at 5119, one below giAPP_ADDR_START, so the two ranges stay adjacent.
            ' Changing either end means changing the other.
            giIAP_ADDR_END = &H13FF

            ' 厂家参数IAP ID地址实例
            giIAP_ID_ADDR_START = IAP_ID_ADDR_START_64_512K
            giIAP_ID_ADDR_END = IAP_ID_ADDR_END_64_512K

            ' 厂家参数IAP VERSION地址实例
            giIAP_VER_ADDR_START = IAP_VER_ADDR_START_64_512K
            giIAP_VER_ADDR_END = IAP_VER_ADDR_END_64_512K

            ' 厂家参数IAP CHECK地址实例
            giIAP_CHK_ADDR_START = IAP_CHK_ADDR_START_64_512K
            giIAP_CHK_ADDR_END = IAP_CHK_ADDR_END_64_512K
            ' --------------------------------------------------------------------------------------------------------------------------------

            ' 校准67参数实例
            giADJMOMDE_ADDR_START = ADJMOMDE_ADDR_START_64_512K
            ' This branch never assigns the setting backup, channel backup, font, language, POC or
            ' speech-code addresses, so those globals keep whatever values they already held.
            giADJMOMDE_ADDR_END = ADJMOMDE_ADDR_END_64_512K

            ' 设置67参数实例
            giSETMOMDE_ADDR_START = SETMOMDE_ADDR_START_64_512K
            giSETMOMDE_ADDR_END = SETMOMDE_ADDR_END_64_512K

            ' 用于存放中间数据，此处临时作为处理exe处理速度故此设置
            giDATTEMP_ADDR_START = DATTEMP_ADDR_START_64_512K
            giDATTEMP_ADDR_END = DATTEMP_ADDR_END_64_512K

            ' 信道信息的前32信道的信息---存放不要设置的参数
            giCHINFO_EXTRA_PARA_ADDR_START = &H81000
            ' A fixed literal range, &H81000 to &H81FFF (528384 to 532479), which is 4096 bytes.
            ' It is not taken from a named constant like the neighbouring fields.
            giCHINFO_EXTRA_PARA_ADDR_END = &H81FFF

            ' 信道信息
            giCHINFO_ADDR_START = CHINFO_ADDR_START_64_512K
            giCHINFO_ADDR_END = CHINFO_ADDR_END_64_512K

            ' 24版人名-分组名
            giADDR_FIR_GRP_USER_NAME = ADDR_FIR_GRP_USER_NAME_64_512K
            giADDR_LAST_GRP_USER_NAME = ADDR_LAST_GRP_USER_NAME_64_512K

            ' 临时标志程序的地址
            giADDR_FIR_TEMP_FLAG = ADDR_FIR_TEMP_FLAG_64_512K

            ' 非主程序暂存区
            giADDR_FIR_TEMP_BUF = ADDR_FIR_TEMP_BUF_64_512K

            ' 读写区
            giADDR_FIR_READ_WRITE_CODE = ADDR_FIR_READ_WRITE_CODE_64_512K

            ' 厂家修改区
            giADDR_FIR_ONLY_COMPANY_MODIFY_REGION = ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64_512K
            giADDR_FIR_ONLY_COMPANY_MODIFY_PARA = ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64_512K

            ' 扰码代码存放地方
            giADDR_FIR_SCR_CTDCS_SPE = ADDR_FIR_SCR_CTDCS_SPE_64_512K

            '控亚音扰码
            giADDR_LAST_SCR_CTDCS_SPE = ADDR_LAST_SCR_CTDCS_SPE_64_512K

            '控亚音扰码
            giADDR_A_FIR_SCR_CTDCS_SPE = ADDR_A_FIR_SCR_CTDCS_SPE_64_512K
            giADDR_B_FIR_SCR_CTDCS_SPE = ADDR_B_FIR_SCR_CTDCS_SPE_64_512K

            '------------------------------------------------------------------------------------------------------
            ' 给了1个Block 用于存放控亚音 开机亚音的波形表
            giADDR_A_FIR_CTDCS_WAVE = ADDR_A_FIR_CTDCS_WAVE_64_512K
            giADDR_B_FIR_CTDCS_WAVE = ADDR_B_FIR_CTDCS_WAVE_64_512K

            ' 语音
            giADDR_FIR_TTS_CHIP_INFO_64_512K = ADDR_FIR_TTS_CHIP_INFO_64_512K
            giADDR_FIR_TTS_VOICE_CODE_64_512K = ADDR_FIR_TTS_VOICE_CODE_64_512K
            giADDR_FIR_TTS_VOICE_ADDR_64_512K = ADDR_FIR_TTS_VOICE_ADDR_64_512K
            giADDR_FIR_TTS_VOICE_DAT_64_512K = ADDR_FIR_TTS_VOICE_DAT_64_512K
            giADDR_LAST_TTS_VOICE_DAT_64_512K = ADDR_LAST_TTS_VOICE_DAT_64_512K

        ElseIf gstrMcuSort = "01A" Then

            ' The key is fixed to "400K", so the block below is the code layout used for every
            ' "01A" image.
            strMCU_ChipSort = "400K" '强制停止检测
            If strMCU_ChipSort = "400K" Then
                '片内的起始地址
                giMCU_ADDR_START = 0
                '片内程序存储器的尾地址
                giMCU_ADDR_END = 1024 * 400 - 1

                ' APP地址实例
                giAPP_ADDR_START = 0
                ' 409567 (409600 − 33) leaves the top 32 bytes, 409568–409599, outside the app
                ' range. The app check range ends at this same address.
                giAPP_ADDR_END = 1024 * 400 - 33

                ' APP ID地址实例
                giAPP_ID_ADDR_START = APP_ID_ADDR_START_400K
                giAPP_ID_ADDR_END = APP_ID_ADDR_END_400K

                ' APP Ver地址实例
                giAPP_VER_ADDR_START = APP_VER_ADDR_START_400K
                giAPP_VER_ADDR_END = APP_VER_ADDR_END_400K

                ' APP Check地址实例
                giAPP_CHK_ADDR_START = APP_CHK_ADDR_START_400K
                giAPP_CHK_ADDR_END = 1024 * 400 - 33

                '片内的起始地址
                giIAP_ADDR_START = IAP_ADDR_START_400K
                '片内程序存储器的尾地址
                giIAP_ADDR_END = 1024 * 400 - 1

                ' IAP ID地址实例
                giIAP_ID_ADDR_START = IAP_ID_ADDR_START_400K
                giIAP_ID_ADDR_END = IAP_ID_ADDR_END_400K

                ' IAP Ver地址实例
                giIAP_VER_ADDR_START = IAP_VER_ADDR_START_400K
                giIAP_VER_ADDR_END = IAP_VER_ADDR_END_400K

                ' IAP Check地址实例
                giIAP_CHK_ADDR_START = IAP_CHK_ADDR_START_400K
                giIAP_CHK_ADDR_END = 1024 * 400 - 1
            End If

            ' 校准67参数实例
            giADJMOMDE_ADDR_START = ADJMOMDE_ADDR_START_400K
            giADJMOMDE_ADDR_END = ADJMOMDE_ADDR_END_400K

            ' 设置67参数实例
            giSETMOMDE_ADDR_START = SETMOMDE_ADDR_START_400K
            giSETMOMDE_ADDR_END = SETMOMDE_ADDR_END_400K

            ' 设置67备份参数实例
            giSETMOMDE_BK_ADDR_START = SETMOMDE_BK_ADDR_START_400K
            giSETMOMDE_BK_ADDR_END = SETMOMDE_BK_ADDR_END_400K

            ' 用于存放中间数据
            giDATTEMP_ADDR_START = DATTEMP_ADDR_START_400K
            giDATTEMP_ADDR_END = DATTEMP_ADDR_END_400K

            ' 信道信息的前32信道的信息---存放不要设置的参数
            giCHINFO_EXTRA_PARA_ADDR_START = CHINFO_EXTRA_PARA_ADDR_FIR_400K
            giCHINFO_EXTRA_PARA_ADDR_END = CHINFO_EXTRA_PARA_ADDR_LAST_400K

            ' 信道信息
            giCHINFO_ADDR_START = CHINFO_ADDR_START_400K
            giCHINFO_ADDR_END = CHINFO_ADDR_END_400K

            ' 备份的信道信息
            giCHINFO_BK_ADDR_START = CHINFO_BK_ADDR_START_400K
            giCHINFO_BK_ADDR_END = CHINFO_BK_ADDR_END_400K

            ' The temporary flag and buffer use _400K constants here. The third path writes them
            ' as literals instead.
            giADDR_FIR_TEMP_FLAG = ADDR_FIR_TEMP_FLAG_400K
            giADDR_FIR_TEMP_BUF = ADDR_FIR_TEMP_BUF_400K

            ' 字库
            giADDR_FIR_ASCII_8_16 = ADDR_FIR_ASCII_8_16_400K
            giADDR_LAST_ASCII_8_16 = ADDR_LAST_ASCII_8_16_400K

            ' 读写区
            giADDR_FIR_READ_WRITE_CODE = ADDR_FIR_READ_WRITE_CODE_400K

            ' 厂家修改区
            giADDR_FIR_ONLY_COMPANY_MODIFY_REGION = ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_400K
            giADDR_FIR_ONLY_COMPANY_MODIFY_PARA = ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_400K

            ' 语言区域
            giADDR_FIR_ZM_UNICODE = ADDR_FIR_ZM_UNICODE_400K
            giADDR_LAST_ZM_UNICODE = ADDR_LAST_ZM_UNICODE_400K

            ' 扰码代码存放地方
            giADDR_FIR_SCR_CTDCS_SPE = ADDR_FIR_SCR_CTDCS_SPE_400K
            giADDR_LAST_SCR_CTDCS_SPE = ADDR_LAST_SCR_CTDCS_SPE_400K
            giADDR_A_FIR_SCR_CTDCS_SPE = ADDR_A_FIR_SCR_CTDCS_SPE_400K
            giADDR_B_FIR_SCR_CTDCS_SPE = ADDR_B_FIR_SCR_CTDCS_SPE_400K

            giADDR_HZ1616_ASC816_SEQ_FIR = ADDR_HZ1616_ASC816_SEQ_FIR_400K
            giADDR_HZ1616_ASC816_SEQ_LAST = ADDR_HZ1616_ASC816_SEQ_LAST_400K

            ' 控亚音 开机亚音的波形表
            giADDR_A_FIR_CTDCS_WAVE = ADDR_A_FIR_CTDCS_WAVE_400K
            giADDR_B_FIR_CTDCS_WAVE = ADDR_B_FIR_CTDCS_WAVE_400K
            giADDR_A_FIR_CTDCS_WAVE_BK = ADDR_A_FIR_CTDCS_WAVE_BK_400K
            giADDR_B_FIR_CTDCS_WAVE_BK = ADDR_B_FIR_CTDCS_WAVE_BK_400K

            giPOC_EQ_EXT_ADDR_FIR = POC_EQ_EXT_ADDR_FIR_400K
            giPOC_EQ_EXT_ADDR_LAST = POC_EQ_EXT_ADDR_LAST_400K

            giPOC_SETMODE_ADDR_FIR = POC_SETMODE_ADDR_FIR_400K
            giPOC_SETMODE_ADDR_LAST = POC_SETMODE_ADDR_LAST_400K

            giPOC_ACCOUNT_ADDR_FIR = POC_ACCOUNT_ADDR_FIR_400K
            giPOC_ACCOUNT_ADDR_LAST = POC_ACCOUNT_ADDR_LAST_400K

            ' The X18, speech-code and voice-chip addresses use the same global list as the third
            ' path, filled from _400K constants.
            giX18_QFN32_DATA_ADDR_FIR = X18_QFN32_DATA_ADDR_FIR_400K
            giX18_QFN32_DATA_ADDR_LAST = X18_QFN32_DATA_ADDR_LAST_400K

            giADDR_FIR_SP_FIXED_CODE_ADDR = ADDR_FIR_SP_FIXED_CODE_ADDR_400K
            giADDR_FIR_SP_VAR_CODE_ADDR = ADDR_FIR_SP_VAR_CODE_ADDR_400K
            giADDR_LAST_SP_CODE_ADDR = ADDR_LAST_SP_CODE_ADDR_400K

            giADDR_FIR_SP_FIXED_STARTEND_ADDR = ADDR_FIR_SP_FIXED_STARTEND_ADDR_400K
            giADDR_FIR_VOICE_CHIP_SORT_ADDR = ADDR_FIR_VOICE_CHIP_SORT_ADDR_400K
            giADDR_LAST_VOICE_CHIP_SORT_ADDR = ADDR_LAST_VOICE_CHIP_SORT_ADDR_400K
            giADDR_FIR_SP_VAR_STARTEND_ADDR = ADDR_FIR_SP_VAR_STARTEND_ADDR_400K
            giADDR_LAST_SP_STARTEND_ADDR = ADDR_LAST_SP_STARTEND_ADDR_400K

            giADDR_FIR_SP_FIXED_DAT_ADDR = ADDR_FIR_SP_FIXED_DAT_ADDR_400K
            giADDR_FIR_SP_VAR_DAT_ADDR = ADDR_FIR_SP_VAR_DAT_ADDR_400K
            giADDR_LAST_SP_DAT_W25Q32_ADDR = ADDR_LAST_SP_DAT_W25Q32_ADDR_400K

            giADDR_LAST_W25Q16_ADDR = ADDR_LAST_W25Q16_ADDR_400K

            ' 语音合成区
            giSPEECH_SYN_ADDR_FIR_01A = 1359872
            giSPEECH_SYN_ADDR_LAST_01A = 1667071
            giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A = 1359872
            giSPEECH_SYN_FIXED_CODE_ADDR_LAST_01A = SPEECH_SYN_FIXED_CODE_ADDR_LAST_01A
            giSPEECH_SYN_FIXED_DATA_ADDR_FIR_01A = SPEECH_SYN_FIXED_DATA_ADDR_FIR_01A
            giSPEECH_SYN_FIXED_DATA_ADDR_LAST_01A = SPEECH_SYN_FIXED_DATA_ADDR_LAST_01A
            giSPEECH_SYN_FIXED_CONFIG_FIR_01A = SPEECH_SYN_FIXED_CONFIG_FIR_01A
            giSPEECH_SYN_FIXED_CONFIG_LAST_01A = SPEECH_SYN_FIXED_CONFIG_LAST_01A
            giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A = SPEECH_SYN_VAR_CODE_ADDR_FIR_01A
            giSPEECH_SYN_VAR_CODE_ADDR_LAST_01A = SPEECH_SYN_VAR_CODE_ADDR_LAST_01A
            giSPEECH_SYN_VAR_DATA_ADDR_FIR_01A = SPEECH_SYN_VAR_DATA_ADDR_FIR_01A
            giSPEECH_SYN_VAR_DATA_ADDR_LAST_01A = SPEECH_SYN_VAR_DATA_ADDR_LAST_01A
            giSPEECH_SYN_VAR_CONFIG_FIR_01A = SPEECH_SYN_VAR_CONFIG_FIR_01A
            giSPEECH_SYN_VAR_CONFIG_LAST_01A = SPEECH_SYN_VAR_CONFIG_LAST_01A

        Else
            ' Default chip size by model number: 39–59 gives "128K", 60–159 gives "36K", and
            ' anything else, including 160–228, gives "64K". Later checks on this path may
            ' overwrite the choice, so the last matching rule wins.
            Select Case gi_RADIO_MODEL
                Case 39 To 59
                    strMCU_ChipSort = "128K" '强制停止检测
                Case 60 To 159
                    strMCU_ChipSort = "36K" '强制停止检测
                Case 160 To 228
                    strMCU_ChipSort = "64K" '强制停止检测
                Case Else
                    strMCU_ChipSort = "64K" '强制停止检测
            End Select
            '''-------------------------------------------------------------------------------
            bln32KBootFlag = False
            ' The boot flag is set only when the model, config high byte and config low byte all
            ' match. The live low byte then picks the variant; the DMR one is the config value
            ' with bit 7 set (17 = &H11 becomes &H81). A live byte matching neither leaves
            ' blnDmrFlag unchanged.
            If gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 60 And gbytRadioIdLow_Cfg = 17 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 17 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H81 Then
                    blnDmrFlag = True
                End If
            End If

            ' Configured low byte 22 pairs with live bytes 22 (non-DMR) and &H86 (DMR).
            If gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 60 And gbytRadioIdLow_Cfg = 22 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 22 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H86 Then
                    blnDmrFlag = True
                End If
            End If

            ' Configured low byte 24 pairs with live bytes 24 and &H88.
            If gi_RADIO_MODEL = 102 And gbytRadioIdHigh_Cfg = 60 And gbytRadioIdLow_Cfg = 24 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 24 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H88 Then
                    blnDmrFlag = True
                End If
            End If

            ''-------------------------------------------------------------------------------
            If gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 17 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 17 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H81 Then
                    blnDmrFlag = True
                End If
            End If

            If gi_RADIO_MODEL = 103 And gbytRadioIdHigh_Cfg = 101 And gbytRadioIdLow_Cfg = 18 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 18 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H82 Then
                    blnDmrFlag = True
                End If
            End If

            ' Models 110 and 116 follow the same rule, with high bytes 108 and 116 and the 17/&H81
            ' pair.
            If gi_RADIO_MODEL = 110 And gbytRadioIdHigh_Cfg = 108 And gbytRadioIdLow_Cfg = 17 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 17 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H81 Then
                    blnDmrFlag = True
                End If
            End If

            If gi_RADIO_MODEL = 116 And gbytRadioIdHigh_Cfg = 116 And gbytRadioIdLow_Cfg = 17 Then
                bln32KBootFlag = True
                If gbytRadioIdLow = 17 Then
                    blnDmrFlag = False
                ElseIf gbytRadioIdLow = &H81 Then
                    blnDmrFlag = True
                End If
            End If

            ' For models 102 (except configured low byte 137), 103, 110 and 116, blnDmrFlag is set
            ' again from gbytMcuFlash at IAP_ID_ADDR_START_36K: a byte of &H80 or more means DMR.
            ' Because this runs after the ID checks, the size override below reads this byte's
            ' result for those models. The index uses the 36K constant whatever size was picked,
            ' so the flash buffer must already hold at least that many bytes.
            If (gi_RADIO_MODEL = 102 And (Not (gbytRadioIdLow_Cfg = 137))) Or gi_RADIO_MODEL = 103 Or gi_RADIO_MODEL = 110 Or gi_RADIO_MODEL = 116 Then
                If gbytMcuFlash(IAP_ID_ADDR_START_36K) >= &H80 Then
                    blnDmrFlag = True
                Else
                    blnDmrFlag = False
                End If
            End If
            ' Boot-flag models switch size by variant: non-DMR gives "36K" and DMR gives "64K".
            ' Example: model 102, high byte 60, low byte 22, flash byte &H90 (≥ &H80) selects
            ' "64K", whereas the range default for 102 was "36K".
            If bln32KBootFlag Then
                If Not blnDmrFlag Then
                    strMCU_ChipSort = "36K" '强制停止检测
                ElseIf blnDmrFlag Then
                    strMCU_ChipSort = "64K" '强制停止检测
                End If
            End If
            ' Model 102 with configured low byte 137 is forced to "64K". The flash test above
            ' skips this case, and none of the boot-flag checks match it.
            If gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137 Then
                strMCU_ChipSort = "64K" '强制停止检测
            End If

            ' Configured low byte 19 pins model 102 to "36K", applied after the boot-flag step.
            If gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 19 Then
                strMCU_ChipSort = "36K" '强制停止检测
            End If

            ' These twelve model numbers all lie inside 160–228 and so default to "64K". They are
            ' moved to the PY040 128 KiB layout, and since this is the last size rule it overrides
            ' every earlier choice for them.
            If gi_RADIO_MODEL = 179 Or gi_RADIO_MODEL = 200 Or gi_RADIO_MODEL = 198 Or gi_RADIO_MODEL = 199 Or gi_RADIO_MODEL = 204 Or gi_RADIO_MODEL = 205 Or gi_RADIO_MODEL = 203 Or gi_RADIO_MODEL = 206 Or gi_RADIO_MODEL = 183 Or gi_RADIO_MODEL = 201 Or gi_RADIO_MODEL = 208 Or gi_RADIO_MODEL = 207 Then
                strMCU_ChipSort = "PY040_128K" '强制停止检测
            End If

            ' Only one of the four size blocks runs, because the key holds one of exactly these
            ' four values. This one is reached only from the 39–59 range default.
            If strMCU_ChipSort = "128K" Then

                '片内的起始地址
                giMCU_ADDR_START = 0
                '片内程序存储器的尾地址
                giMCU_ADDR_END = 130048 - 1

                ' APP地址实例
                giAPP_ADDR_START = APP_ADDR_START_128K
                giAPP_ADDR_END = 130048 - 1

                ' APP ID地址实例
                giAPP_ID_ADDR_START = APP_ID_ADDR_START_128K
                giAPP_ID_ADDR_END = APP_ID_ADDR_END_128K

                ' APP Ver地址实例
                giAPP_VER_ADDR_START = APP_VER_ADDR_START_128K
                giAPP_VER_ADDR_END = APP_VER_ADDR_END_128K

                ' APP Check地址实例
                giAPP_CHK_ADDR_START = APP_CHK_ADDR_START_128K
                giAPP_CHK_ADDR_END = 130048 - 1

                '设置IAP 起始地址
                giIAP_ADDR_START = 0
                ' 7168个字节
                giIAP_ADDR_END = 1024 * 7 - 1

                ' IAP ID地址实例
                giIAP_ID_ADDR_START = IAP_ID_ADDR_START_128K
                giIAP_ID_ADDR_END = IAP_ID_ADDR_END_128K

                ' IAP Ver地址实例
                giIAP_VER_ADDR_START = IAP_VER_ADDR_START_128K
                giIAP_VER_ADDR_END = IAP_VER_ADDR_END_128K

                ' IAP Check地址实例
                giIAP_CHK_ADDR_START = IAP_CHK_ADDR_START_128K
                giIAP_CHK_ADDR_END = 1024 * 7 - 1
            End If

            ' Chosen only by the twelve-model list above; no range default produces this key.
            If strMCU_ChipSort = "PY040_128K" Then
                '片内的起始地址
                giMCU_ADDR_START = 0
                '片内程序存储器的尾地址
                giMCU_ADDR_END = 131072 - 1

                ' APP地址实例
                giAPP_ADDR_START = 1024 * 5
                giAPP_ADDR_END = 131072 - 1

                ' APP ID地址实例
                giAPP_ID_ADDR_START = APP_ID_ADDR_START_PY040_128K
                giAPP_ID_ADDR_END = APP_ID_ADDR_END_PY040_128K

                ' APP Ver地址实例
                giAPP_VER_ADDR_START = APP_VER_ADDR_START_PY040_128K
                giAPP_VER_ADDR_END = APP_VER_ADDR_END_PY040_128K

                ' APP Check地址实例
                giAPP_CHK_ADDR_START = APP_CHK_ADDR_START_PY040_128K
                giAPP_CHK_ADDR_END = 131072 - 1


                giIAP_ADDR_START = 0
                ' 5120个字节
                giIAP_ADDR_END = 1024 * 5 - 1

                ' The IAP trailer is its last nine bytes: ID 5111–5112, version 5113–5117, check
                ' 5118–5119. Resizing the IAP means moving all three together.
                giIAP_ID_ADDR_START = 1024 * 5 - 9
                giIAP_ID_ADDR_END = 1024 * 5 - 8

                giIAP_VER_ADDR_START = 1024 * 5 - 7
                giIAP_VER_ADDR_END = 1024 * 5 - 3


                giIAP_CHK_ADDR_START = 1024 * 5 - 2
                giIAP_CHK_ADDR_END = 1024 * 5 - 1
            End If


            ' Reached from the 60–159 range default, from a boot-flag model without DMR, or from
            ' model 102 with configured low byte 19.
            If strMCU_ChipSort = "36K" Then
                '片内的起始地址
                giMCU_ADDR_START = 0
                '片内程序存储器的尾地址
                giMCU_ADDR_END = 36864 - 1

                ' APP地址实例
                giAPP_ADDR_START = APP_ADDR_START_36K
                giAPP_ADDR_END = 36864 - 1

                ' APP ID地址实例
                giAPP_ID_ADDR_START = APP_ID_ADDR_START_36K
                giAPP_ID_ADDR_END = APP_ID_ADDR_END_36K

                ' APP Ver地址实例
                giAPP_VER_ADDR_START = APP_VER_ADDR_START_36K
                giAPP_VER_ADDR_END = APP_VER_ADDR_END_36K

                ' APP Check地址实例
                giAPP_CHK_ADDR_START = APP_CHK_ADDR_START_36K
                giAPP_CHK_ADDR_END = 36864 - 1

                '设置IAP 起始地址
                giIAP_ADDR_START = 0
                ' 4096个字节
                giIAP_ADDR_END = 4096 - 1

                ' IAP ID地址实例
                giIAP_ID_ADDR_START = IAP_ID_ADDR_START_36K
                giIAP_ID_ADDR_END = IAP_ID_ADDR_END_36K

                ' IAP Ver地址实例
                giIAP_VER_ADDR_START = IAP_VER_ADDR_START_36K
                giIAP_VER_ADDR_END = IAP_VER_ADDR_END_36K

                ' IAP Check地址实例
                giIAP_CHK_ADDR_START = IAP_CHK_ADDR_START_36K
                giIAP_CHK_ADDR_END = 4096 - 1
            End If

            ' Reached from the range default for models outside 39–159, from a boot-flag model
            ' with DMR, or from model 102 with configured low byte 137.
            If strMCU_ChipSort = "64K" Then

                '片内的起始地址
                giMCU_ADDR_START = 0
                '片内程序存储器的尾地址
                giMCU_ADDR_END = 65536 - 1

                ' APP地址实例
                giAPP_ADDR_START = 5120
                giAPP_ADDR_END = 65536 - 1

                ' APP ID地址实例
                giAPP_ID_ADDR_START = APP_ID_ADDR_START_64K
                giAPP_ID_ADDR_END = APP_ID_ADDR_END_64K

                ' APP Ver地址实例
                giAPP_VER_ADDR_START = APP_VER_ADDR_START_64K
                giAPP_VER_ADDR_END = APP_VER_ADDR_END_64K

                ' APP Check地址实例
                giAPP_CHK_ADDR_START = 65536 - 2
                giAPP_CHK_ADDR_END = 65536 - 1

                giIAP_ADDR_START = 0
                ' 5120个字节
                giIAP_ADDR_END = 1024 * 5 - 1

                ' Same IAP trailer as the PY040 block. The two layouts differ in the code-space
                ' top and in where the app ID, version and check addresses come from.
                giIAP_ID_ADDR_START = 1024 * 5 - 9
                giIAP_ID_ADDR_END = 1024 * 5 - 8

                giIAP_VER_ADDR_START = 1024 * 5 - 7
                giIAP_VER_ADDR_END = 1024 * 5 - 3

                ' IAP Check地址实例
                giIAP_CHK_ADDR_START = 1024 * 5 - 2
                giIAP_CHK_ADDR_END = 1024 * 5 - 1
            End If

            ' 校准67参数实例
            giADJMOMDE_ADDR_START = ADJMOMDE_ADDR_START_64K
            giADJMOMDE_ADDR_END = ADJMOMDE_ADDR_END_64K

            ' 设置67参数实例
            giSETMOMDE_ADDR_START = SETMOMDE_ADDR_START_64K
            giSETMOMDE_ADDR_END = SETMOMDE_ADDR_END_64K

            ' 设置67备份参数实例
            giSETMOMDE_BK_ADDR_START = SETMOMDE_BK_ADDR_START_64K
            giSETMOMDE_BK_ADDR_END = SETMOMDE_BK_ADDR_END_64K

            ' 用于存放中间数据，此处临时作为处理exe处理速度故此设置
            giDATTEMP_ADDR_START = 260 * 1024
            giDATTEMP_ADDR_END = DATTEMP_ADDR_END_64K

            ' 信道信息的前32信道的信息---存放不要设置的参数
            giCHINFO_EXTRA_PARA_ADDR_START = CHINFO_EXTRA_PARA_ADDR_FIR_64K
            giCHINFO_EXTRA_PARA_ADDR_END = CHINFO_EXTRA_PARA_ADDR_LAST_64K

            ' 信道信息
            giCHINFO_ADDR_START = CHINFO_ADDR_START_64K
            giCHINFO_ADDR_END = CHINFO_ADDR_END_64K

            ' 备份的信道信息
            giCHINFO_BK_ADDR_START = CHINFO_BK_ADDR_START_64K
            giCHINFO_BK_ADDR_END = CHINFO_BK_ADDR_END_64K

            ' The icon, rental-time and power-on image addresses are assigned only on this path.
            giADDR_FIR_ICON_IMAGE = ADDR_FIR_ICON_IMAGE_64K
            giADDR_LAST_ICON_IMAGE = ADDR_LAST_ICON_IMAGE_64K

            ' 24版人名-分组名
            giADDR_FIR_GRP_USER_NAME = ADDR_FIR_GRP_USER_NAME_64K
            giADDR_LAST_GRP_USER_NAME = ADDR_LAST_GRP_USER_NAME_64K


            ' *****************************************************************************************************
            ' 租用台地址
            giADDR_FIR_RENT_TIME = ADDR_FIR_RENT_TIME_64K
            giADDR_LAST_RENT_TIME = ADDR_LAST_RENT_TIME_64K
            ' *****************************************************************************************************

            ' *****************************************************************************************************
            ' 开机画面地址
            giADDR_FIR_POWON_BMP = ADDR_FIR_POWON_BMP_64K
            giADDR_LAST_POWON_BMP = ADDR_LAST_POWON_BMP_64K
            giADDR_FIR_POWON_ENG_JPG = ADDR_FIR_POWON_ENG_JPG_64K
            giADDR_FIR_POWON_CHS_JPG = ADDR_FIR_POWON_CHS_JPG_64K
            ' The temporary flag sits at 262144 (256 × 1024), 4096 bytes before the temporary
            ' buffer at 266240. These two literals take the place of the _64K constants used for
            ' the other fields.
            giADDR_FIR_TEMP_FLAG = 256 * 1024
            giADDR_FIR_TEMP_BUF = 260 * 1024
            ' *****************************************************************************************************

            ' *****************************************************************************************************
            ' 字库
            giADDR_FIR_ASCII_8_16 = ADDR_FIR_ASCII_8_16_64K
            giADDR_LAST_ASCII_8_16 = ADDR_LAST_ASCII_8_16_64K
            ' *****************************************************************************************************

            ' 读写区
            giADDR_FIR_READ_WRITE_CODE = ADDR_FIR_READ_WRITE_CODE_64K

            ' 厂家 modify区 只能是厂家修改
            giADDR_FIR_ONLY_COMPANY_MODIFY_REGION = ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64K
            giADDR_FIR_ONLY_COMPANY_MODIFY_PARA = ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64K

            ' *****************************************************************************************************
            ' 语言区域
            giADDR_FIR_ZM_UNICODE = ADDR_FIR_ZM_UNICODE_64K
            giADDR_LAST_ZM_UNICODE = ADDR_LAST_ZM_UNICODE_64K
            ' *****************************************************************************************************

            ' *****************************************************************************************************
            ' 扰码代码存放地方
            giADDR_FIR_SCR_CTDCS_SPE = ADDR_FIR_SCR_CTDCS_SPE_64K
            '控亚音扰码
            giADDR_LAST_SCR_CTDCS_SPE = ADDR_LAST_SCR_CTDCS_SPE_64K
            giADDR_A_FIR_SCR_CTDCS_SPE = ADDR_A_FIR_SCR_CTDCS_SPE_64K
            giADDR_B_FIR_SCR_CTDCS_SPE = ADDR_B_FIR_SCR_CTDCS_SPE_64K
            ' *****************************************************************************************************

            giADDR_HZ1616_ASC816_SEQ_FIR = ADDR_HZ1616_ASC816_SEQ_FIR_64K
            giADDR_HZ1616_ASC816_SEQ_LAST = ADDR_HZ1616_ASC816_SEQ_LAST_64K

            ' *****************************************************************************************************
            ' 给了1个Block 用于存放控亚音 开机亚音的波形表
            giADDR_A_FIR_CTDCS_WAVE = ADDR_A_FIR_CTDCS_WAVE_64K
            giADDR_B_FIR_CTDCS_WAVE = ADDR_B_FIR_CTDCS_WAVE_64K
            giADDR_A_FIR_CTDCS_WAVE_BK = ADDR_A_FIR_CTDCS_WAVE_BK_64K
            giADDR_B_FIR_CTDCS_WAVE_BK = ADDR_B_FIR_CTDCS_WAVE_BK_64K

            ' *****************************************************************************************************
            giPOC_EQ_EXT_ADDR_FIR = POC_EQ_EXT_ADDR_FIR_64K
            giPOC_EQ_EXT_ADDR_LAST = POC_EQ_EXT_ADDR_LAST_64K

            giPOC_SETMODE_ADDR_FIR = POC_SETMODE_ADDR_FIR_64K
            giPOC_SETMODE_ADDR_LAST = POC_SETMODE_ADDR_LAST_64K

            giPOC_ACCOUNT_ADDR_FIR = POC_ACCOUNT_ADDR_FIR_64K
            giPOC_ACCOUNT_ADDR_LAST = POC_ACCOUNT_ADDR_LAST_64K

            ' 语音
            giX18_QFN32_DATA_ADDR_FIR = X18_QFN32_DATA_ADDR_FIR_64K
            giX18_QFN32_DATA_ADDR_LAST = X18_QFN32_DATA_ADDR_LAST_64K

            giADDR_FIR_SP_FIXED_CODE_ADDR = ADDR_FIR_SP_FIXED_CODE_ADDR_64K
            giADDR_FIR_SP_VAR_CODE_ADDR = ADDR_FIR_SP_VAR_CODE_ADDR_64K
            giADDR_LAST_SP_CODE_ADDR = ADDR_LAST_SP_CODE_ADDR_64K

            giADDR_FIR_SP_FIXED_STARTEND_ADDR = ADDR_FIR_SP_FIXED_STARTEND_ADDR_64K
            giADDR_FIR_VOICE_CHIP_SORT_ADDR = ADDR_FIR_VOICE_CHIP_SORT_ADDR_64K
            giADDR_LAST_VOICE_CHIP_SORT_ADDR = ADDR_LAST_VOICE_CHIP_SORT_ADDR_64K
            giADDR_FIR_SP_VAR_STARTEND_ADDR = ADDR_FIR_SP_VAR_STARTEND_ADDR_64K
            giADDR_LAST_SP_STARTEND_ADDR = ADDR_LAST_SP_STARTEND_ADDR_64K

            giADDR_FIR_SP_FIXED_DAT_ADDR = ADDR_FIR_SP_FIXED_DAT_ADDR_64K
            giADDR_FIR_SP_VAR_DAT_ADDR = ADDR_FIR_SP_VAR_DAT_ADDR_64K
            giADDR_LAST_SP_DAT_W25Q32_ADDR = ADDR_LAST_SP_DAT_W25Q32_ADDR_64K

            giADDR_LAST_W25Q16_ADDR = ADDR_LAST_W25Q16_ADDR_64K
        End If

        ' Every path reaches this line; nothing in the function sets the result to False.
        bln_return = True

        Return bln_return
    End Function

End Module
