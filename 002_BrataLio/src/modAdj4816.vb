Option Strict On
Option Explicit On

Module modAdj4816

    ''' <summary>
    ''' Adj_OnLinePwrAdjComOp sends nothing unless this is True.
    ''' </summary>
    Public gbPwrOnLineAdjEnable As Boolean
    Public gbMouseLeftPress, gbMouseRightPress, gbMouseMiddlePress As Boolean
    Public gbMouseWheelUpScrolling, gbMouseWheelDownScrolling As Boolean
    ''' <summary>
    ''' Holds "H", "M" or "L" from the first character of the current online item, or "" when there
    ''' is none.
    ''' </summary>
    Public gstrOnLineAdjPowerHml As String
    ''' <summary>
    ''' Column 0 to 66 of the current online item, also sent to the radio as BCD.
    ''' </summary>
    Public giOnLineAdjPowerFreArr As Integer
    Public giMouseLeftPressCnt, giMouseRightPressCnt As Integer
    ''' <summary>
    ''' Busy flag for one online power exchange, set and cleared only in Adj_OnLinePwrAdjComOp.
    ''' </summary>
    Public gbOnLineAdjComming As Boolean
    ''' <summary>
    ''' The latest requested power value, written on every call even when no exchange starts.
    ''' </summary>
    Public giOnLineAdjPwr_LastAdjDat As Integer
    ''' <summary>
    ''' Counts consecutive failed exchanges; it is reset on success or once the limit is passed.
    ''' </summary>
    Public giOnLineAdjPwr_ComFailMaxCnt As Integer
    ''' <summary>
    ''' More than this many consecutive failures unchecks chkAdj4816_11.
    ''' </summary>
    Public Const ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT = 12

    Public gbAdj4816Enable As Boolean
    Public gbAdj481618Hide As Boolean
    Public gbytEncKey_1001, gbytEncKey_1002, gbytEncKey_1003, gbytEncKey_1004 As Byte()
    Public gstrSpiDatOpCtl As String

    ''' <summary>
    ''' Bytes per battery table: checksum, tag, then 13 rows of 4 bytes, which is 54.
    ''' </summary>
    Public Const ADJ_MODE_01A_BAT_AD_PARA_CNT As Integer = 54
    Public Const ADJ_2A00_FIR_ADDR As Integer = &H2A00
    ''' <summary>
    ''' VB upper bounds are inclusive, giving 5 rows of 16 entries.
    ''' </summary>
    Public arrgbytEncKeySort(4, 15) As Byte
    ''' <summary>
    ''' 33 tables of 54 bytes, filled by Adj4816_4819BatVoltToAdCmpAddChk.
    ''' </summary>
    Public arrgbytBatAdParaSort(32, ADJ_MODE_01A_BAT_AD_PARA_CNT - 1) As Byte
    ''' <summary>
    ''' 13 rows of (low, high) thresholds, used as scratch input for each table; 65536 marks an open
    ''' entry.
    ''' </summary>
    Public arrgiBatAdVolt(12, 1) As Integer

    ''' <summary>
    ''' Sets the window captions from mstrSoftFace, then renames or detaches tab pages according to
    ''' gstrMcuSort and gbNoShow481618Adj. With gbOnlyAdjMode set it also presets the write
    ''' checkboxes. An exception stops at the failing line, is reported and returns False, leaving
    ''' the later captions unset.
    ''' </summary>
    Public Function InitAdj4816Face() As Boolean
        On Error GoTo Err_

        frmAdj4816.Text = mstrSoftFace(2500)
        frmAdj4816.tcAdj4816_3.TabPages(0).Text = mstrSoftFace(2860)
        frmAdj4816.tcAdj4816_3.TabPages(1).Text = mstrSoftFace(2861)
        frmAdj4816.tcAdj4816_4.TabPages(0).Text = mstrSoftFace(2862)
        frmAdj4816.tcAdj4816_4.TabPages(1).Text = mstrSoftFace(2863)
        frmAdj4816.tcAdj4816_4.TabPages(2).Text = mstrSoftFace(2864)
        frmAdj4816.tcAdj4816_4.TabPages(3).Text = mstrSoftFace(2865)
        frmAdj4816.tcAdj4816_4.TabPages(4).Text = mstrSoftFace(2866)
        frmAdj4816.tcAdj4816_4.TabPages(5).Text = mstrSoftFace(2867)
        frmAdj4816.tcAdj4816_4.TabPages(6).Text = mstrSoftFace(2868)
        frmAdj4816.tcAdj4816_5.TabPages(0).Text = mstrSoftFace(2869)
        frmAdj4816.tcAdj4816_5.TabPages(1).Text = mstrSoftFace(2870)
        frmAdj4816.tcAdj4816_5.TabPages(2).Text = mstrSoftFace(2871)
        frmAdj4816.Label176.Text = mstrSoftFace(2869)
        frmAdj4816.lblAdj4819_PwrAllSet_1.Text = mstrSoftFace(2869)
        frmAdj4816.Label669.Text = mstrSoftFace(2870)
        frmAdj4816.lblAdj4819_PwrAllSet_3.Text = mstrSoftFace(2870)
        frmAdj4816.Label743.Text = mstrSoftFace(2871)
        frmAdj4816.lblAdj4819_PwrAllSet_5.Text = mstrSoftFace(2871)
        frmAdj4816.lblAdj4819_PwrAllSet_0.Text = mstrSoftFace(2873)
        frmAdj4816.lblAdj4819_PwrAllSet_2.Text = mstrSoftFace(2873)
        frmAdj4816.lblAdj4819_PwrAllSet_4.Text = mstrSoftFace(2873)
        frmAdj4816.btnAdj4819_PwrAllSet_0.Text = mstrSoftFace(2876)
        frmAdj4816.btnAdj4819_PwrAllSet_1.Text = mstrSoftFace(2876)
        frmAdj4816.btnAdj4819_PwrAllSet_2.Text = mstrSoftFace(2876)
        frmAdj4816.Label486.Text = mstrSoftFace(2869) & " " & mstrSoftFace(2874)
        frmAdj4816.Label128.Text = mstrSoftFace(2869) & " " & mstrSoftFace(2875)
        frmAdj4816.Label501.Text = mstrSoftFace(2870) & " " & mstrSoftFace(2874)
        frmAdj4816.Label129.Text = mstrSoftFace(2870) & " " & mstrSoftFace(2875)
        frmAdj4816.Label502.Text = mstrSoftFace(2871) & " " & mstrSoftFace(2874)
        frmAdj4816.Label167.Text = mstrSoftFace(2871) & " " & mstrSoftFace(2875)
        frmAdj4816.chkAdj4816_11.Text = mstrSoftFace(2872)
        frmAdj4816.gbAdj4816_OnLineAdj_0.Text = mstrSoftFace(2869)
        frmAdj4816.gbAdj4816_OnLineAdj_1.Text = mstrSoftFace(2870)
        frmAdj4816.gbAdj4816_OnLineAdj_2.Text = mstrSoftFace(2871)
        frmAdj4816.Label500.Text = mstrSoftFace(2877)
        frmAdj4816.GroupBox3.Text = mstrSoftFace(2863)
        frmAdj4816.Label385.Text = mstrSoftFace(638)
        frmAdj4816.Label384.Text = mstrSoftFace(637)
        frmAdj4816.Label445.Text = mstrSoftFace(638)
        frmAdj4816.Label444.Text = mstrSoftFace(637)
        frmAdj4816.Label433.Text = mstrSoftFace(638)
        frmAdj4816.Label432.Text = mstrSoftFace(637)
        frmAdj4816.Label421.Text = mstrSoftFace(638)
        frmAdj4816.Label420.Text = mstrSoftFace(637)
        frmAdj4816.Label419.Text = mstrSoftFace(638)
        frmAdj4816.Label418.Text = mstrSoftFace(637)
        frmAdj4816.Label417.Text = mstrSoftFace(638)
        frmAdj4816.Label416.Text = mstrSoftFace(637)
        frmAdj4816.Label373.Text = mstrSoftFace(638)
        frmAdj4816.Label372.Text = mstrSoftFace(637)
        frmAdj4816.Label503.Text = mstrSoftFace(2863) & " " & mstrSoftFace(2874)
        frmAdj4816.Label168.Text = mstrSoftFace(2863) & " " & mstrSoftFace(2875)
        frmAdj4816.GroupBox8.Text = mstrSoftFace(2878)
        frmAdj4816.Label356.Text = mstrSoftFace(2879)
        frmAdj4816.Label358.Text = mstrSoftFace(2880)
        frmAdj4816.Label357.Text = mstrSoftFace(2881)
        frmAdj4816.Label355.Text = mstrSoftFace(2882)
        frmAdj4816.Label354.Text = mstrSoftFace(2883)
        frmAdj4816.Label353.Text = mstrSoftFace(2884)
        frmAdj4816.btnAdj4819_SqlAllSet_2.Text = mstrSoftFace(329)
        frmAdj4816.lblAdj4819_SqlAllSet_0.Text = mstrSoftFace(2873)
        frmAdj4816.lblAdj4819_SqlAllSet_1.Text = mstrSoftFace(638)
        frmAdj4816.lblAdj4819_SqlAllSet_2.Text = mstrSoftFace(637)
        frmAdj4816.btnAdj4819_SqlAllSet_0.Text = mstrSoftFace(2876)
        frmAdj4816.btnAdj4819_SqlAllSet_1.Text = mstrSoftFace(2876)
        frmAdj4816.GroupBox1.Text = mstrSoftFace(2864)
        frmAdj4816.Label21.Text = mstrSoftFace(2873)
        frmAdj4816.Label22.Text = mstrSoftFace(2864) & mstrSoftFace(2630)
        frmAdj4816.btnAdj4819_RxTuneAllSet.Text = mstrSoftFace(2876)
        frmAdj4816.gbAdj4816_10.Text = mstrSoftFace(2885)
        frmAdj4816.lblAdjMode_800.Text = mstrSoftFace(2886)
        frmAdj4816.Label472.Text = mstrSoftFace(2887)
        frmAdj4816.lblAdjMode_801.Text = mstrSoftFace(2888)
        frmAdj4816.lblAdjMode_802.Text = mstrSoftFace(2889)
        frmAdj4816.lblAdjMode_803.Text = mstrSoftFace(2890)
        frmAdj4816.lblAdjMode_804.Text = mstrSoftFace(2891)
        frmAdj4816.lblAdjMode_865.Text = mstrSoftFace(2892)
        frmAdj4816.gbAdj4816_11.Text = mstrSoftFace(2893)
        frmAdj4816.lblAdjMode_RxVol_Wide_Gain1.Text = mstrSoftFace(2894)
        frmAdj4816.lblAdjMode_806.Text = mstrSoftFace(2895)
        frmAdj4816.lblAdjMode_807.Text = mstrSoftFace(2896)
        frmAdj4816.Label484.Text = mstrSoftFace(2897)
        frmAdj4816.lblAdjMode_808.Text = mstrSoftFace(2898)
        frmAdj4816.lblAdjMode_RxVol_Narrow_Gain1.Text = mstrSoftFace(2899)
        frmAdj4816.lblAdjMode_810.Text = mstrSoftFace(2900)
        frmAdj4816.lblAdjMode_811.Text = mstrSoftFace(2901)
        frmAdj4816.Label483.Text = mstrSoftFace(2902)
        frmAdj4816.lblAdjMode_812.Text = mstrSoftFace(2903)
        frmAdj4816.lblAdjMode_813.Text = mstrSoftFace(2904)
        frmAdj4816.gbAdj4816_12.Text = mstrSoftFace(2905)
        frmAdj4816.lblAdjMode_820.Text = mstrSoftFace(2906)
        frmAdj4816.lblAdjMode_821.Text = mstrSoftFace(2907)
        frmAdj4816.lblAdjMode_822.Text = mstrSoftFace(2908)
        frmAdj4816.lblAdjMode_823.Text = mstrSoftFace(2909)
        frmAdj4816.gbAdj4816_13.Text = mstrSoftFace(2910)
        frmAdj4816.lblAdjMode_824.Text = mstrSoftFace(2911)
        frmAdj4816.GroupBox7.Text = mstrSoftFace(2912)
        frmAdj4816.Label58.Text = mstrSoftFace(2913)
        frmAdj4816.gbAdj4816_14.Text = mstrSoftFace(2914)
        frmAdj4816.lblAdjMode_847.Text = mstrSoftFace(638)
        frmAdj4816.lblAdjMode_848.Text = mstrSoftFace(637)
        frmAdj4816.btnAdj4819_SqlAllSet_6.Text = mstrSoftFace(329)
        frmAdj4816.btnAdj4819_SqlAllSet_5.Text = mstrSoftFace(329)
        frmAdj4816.btnAdj4819_SqlAllSet_7.Text = mstrSoftFace(329)
        frmAdj4816.btnAdj4819_SqlAllSet_4.Text = mstrSoftFace(329)
        frmAdj4816.btnAdj4819_SqlAllSet_8.Text = mstrSoftFace(329)
        frmAdj4816.btnAdj4819_SqlAllSet_3.Text = mstrSoftFace(329)
        frmAdj4816.lblAdjMode_836.Text = "1 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_837.Text = "2 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_838.Text = "3 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_839.Text = "4 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_840.Text = "5 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_841.Text = "6 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_842.Text = "7 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_843.Text = "8 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_844.Text = "9 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_845.Text = "10 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_846.Text = "0 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_814.Text = "0 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_815.Text = "1 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_816.Text = "2 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_817.Text = "3 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_818.Text = "4 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_819.Text = "5 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_825.Text = "0 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_826.Text = "1 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_827.Text = "2 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_828.Text = "3 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_829.Text = "4 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_830.Text = "5 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_831.Text = "6 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_832.Text = "7 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_833.Text = "8 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_834.Text = "9 " & mstrSoftFace(465)
        frmAdj4816.lblAdjMode_835.Text = "10 " & mstrSoftFace(465)

        frmAdj4816.Label105.Text = "1 " & mstrSoftFace(465)
        frmAdj4816.Label89.Text = "2 " & mstrSoftFace(465)
        frmAdj4816.Label90.Text = "3 " & mstrSoftFace(465)
        frmAdj4816.Label91.Text = "4 " & mstrSoftFace(465)
        frmAdj4816.Label92.Text = "5 " & mstrSoftFace(465)
        frmAdj4816.Label455.Text = "6 " & mstrSoftFace(465)
        frmAdj4816.Label93.Text = "7 " & mstrSoftFace(465)
        frmAdj4816.Label106.Text = "8 " & mstrSoftFace(465)
        frmAdj4816.Label326.Text = "9 " & mstrSoftFace(465)
        frmAdj4816.Label337.Text = "10 " & mstrSoftFace(465)

        frmRadioInfo.btnDownloadNewVer.Text = mstrSoftFace(2915)
        frmRadioInfo.btnRadioInfo_4.Text = mstrSoftFace(2916)
        frmRadioInfo.btnRadioInfo_5.Text = mstrSoftFace(2917)

        ' For "LYCG003" the tcAdj4816_3 tab captions set above are kept; the other two branches
        ' overwrite them.
        If gstrMcuSort = "LYCG003" Then
            frmAdj4816.tcAdj4816_3.Top = -32
        ElseIf gbNoShow481618Adj Then
            ' gbAdj481618Hide makes the removal happen only once. A repeat call would detach by
            ' index again, but the indexes have shifted after the first pass, so other pages would
            ' go.
            If gbAdj481618Hide = False Then
                frmAdj4816.tcAdj4816_3.TabPages(0).Text = mstrSoftFace(2705)
                If gbShowRelateParaPage = False Then
                    frmAdj4816.tcAdj4816_3.TabPages(1).Parent = Nothing
                Else
                    frmAdj4816.tcAdj4816_3.TabPages(1).Text = mstrSoftFace(2706)
                    ' This page is captioned while it is still at index 3. Once pages 0 to 2 are
                    ' detached it sits at index 0, and index 3 no longer exists.
                    frmAdj4816.tcAdj4816_0.TabPages(3).Text = mstrSoftFace(2706)
                    ' Pages are detached from the highest index down. TabPages renumbers after
                    ' each removal, so detaching page 0 first would make indexes 1 and 2 name
                    ' different pages than intended.
                    frmAdj4816.tcAdj4816_0.TabPages(2).Parent = Nothing
                    frmAdj4816.tcAdj4816_0.TabPages(1).Parent = Nothing
                    frmAdj4816.tcAdj4816_0.TabPages(0).Parent = Nothing
                End If
                gbAdj481618Hide = True
            End If
        Else
            frmAdj4816.tcAdj4816_3.TabPages(0).Text = mstrSoftFace(2700)
            frmAdj4816.tcAdj4816_3.TabPages(1).Text = mstrSoftFace(2701)
            frmAdj4816.tcAdj4816_3.TabPages(0).ForeColor = Color.Blue

            frmAdj4816.tcAdj4816_0.TabPages(0).Text = mstrSoftFace(2501)
            frmAdj4816.tcAdj4816_0.TabPages(1).Text = mstrSoftFace(2502)
            frmAdj4816.tcAdj4816_0.TabPages(2).Text = mstrSoftFace(1825)
            frmAdj4816.tcAdj4816_0.TabPages(3).Text = mstrSoftFace(2503)
        End If
        frmAdj4816.tcAdj4816_1.TabPages(0).Text = mstrSoftFace(2504)
        ' The same test picks 2499 or 2505 for lblAdjMode_105 to 109 below, so the two must stay
        ' in step. Only the high nibble of gbytRadioIdLow_Cfg is tested, so &H10 to &H1F all
        ' match.
        If gi_RADIO_MODEL = &H72 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = mstrSoftFace(2499)
        Else
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = mstrSoftFace(2505)
        End If
        frmAdj4816.tcAdj4816_1.TabPages(2).Text = mstrSoftFace(2506)
        frmAdj4816.chkAdj4816_0.Text = mstrSoftFace(2507)
        frmAdj4816.chkAdj4816_1.Text = mstrSoftFace(2508)
        frmAdj4816.btnAdj4816_0.Text = mstrSoftFace(2509)
        frmAdj4816.btnAdj4816_1.Text = mstrSoftFace(2510)

        frmAdj4816.btnAdj4816_11.Text = mstrSoftFace(2535)
        frmAdj4816.btnAdj4816_12.Text = mstrSoftFace(2536)
        frmAdj4816.btnAdj4816_13.Text = mstrSoftFace(2537)

        frmAdj4816.tcAdj4816_2.TabPages(0).Text = mstrSoftFace(2511)
        frmAdj4816.tcAdj4816_2.TabPages(1).Text = mstrSoftFace(2512)
        frmAdj4816.tcAdj4816_2.TabPages(2).Text = mstrSoftFace(2513)

        frmAdj4816.lblAdjMode_100.Text = mstrSoftFace(2504)
        frmAdj4816.lblAdjMode_101.Text = mstrSoftFace(2504)
        frmAdj4816.lblAdjMode_102.Text = mstrSoftFace(2504)
        frmAdj4816.lblAdjMode_103.Text = mstrSoftFace(2504)
        frmAdj4816.lblAdjMode_104.Text = mstrSoftFace(2504)
        If gi_RADIO_MODEL = &H72 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmAdj4816.lblAdjMode_105.Text = mstrSoftFace(2499)
            frmAdj4816.lblAdjMode_106.Text = mstrSoftFace(2499)
            frmAdj4816.lblAdjMode_107.Text = mstrSoftFace(2499)
            frmAdj4816.lblAdjMode_108.Text = mstrSoftFace(2499)
            frmAdj4816.lblAdjMode_109.Text = mstrSoftFace(2499)
        Else
            frmAdj4816.lblAdjMode_105.Text = mstrSoftFace(2505)
            frmAdj4816.lblAdjMode_106.Text = mstrSoftFace(2505)
            frmAdj4816.lblAdjMode_107.Text = mstrSoftFace(2505)
            frmAdj4816.lblAdjMode_108.Text = mstrSoftFace(2505)
            frmAdj4816.lblAdjMode_109.Text = mstrSoftFace(2505)
        End If
        frmAdj4816.lblAdjMode_110.Text = mstrSoftFace(2506)
        frmAdj4816.lblAdjMode_111.Text = mstrSoftFace(2506)
        frmAdj4816.lblAdjMode_112.Text = mstrSoftFace(2506)
        frmAdj4816.lblAdjMode_113.Text = mstrSoftFace(2506)
        frmAdj4816.lblAdjMode_114.Text = mstrSoftFace(2506)
        frmAdj4816.lblAdjMode_200.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_201.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_202.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_203.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_204.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_205.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_206.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_207.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_208.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_209.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_210.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_211.Text = mstrSoftFace(2517)
        frmAdj4816.lblAdjMode_212.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_213.Text = mstrSoftFace(2517)
        frmAdj4816.lblAdjMode_214.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_215.Text = mstrSoftFace(2517)
        frmAdj4816.lblAdjMode_216.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_217.Text = mstrSoftFace(2517)
        frmAdj4816.lblAdjMode_218.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_219.Text = mstrSoftFace(2517)
        frmAdj4816.gbAdj4816_0.Text = mstrSoftFace(2518)
        frmAdj4816.gbAdj4816_1.Text = mstrSoftFace(2519)
        frmAdj4816.lblAdjMode_300.Text = mstrSoftFace(2514)
        frmAdj4816.lblAdjMode_301.Text = mstrSoftFace(2515)
        frmAdj4816.lblAdjMode_302.Text = mstrSoftFace(2516)
        frmAdj4816.lblAdjMode_303.Text = mstrSoftFace(2517)
        frmAdj4816.lblAdjMode_400.Text = "0" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_401.Text = "1" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_402.Text = "2" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_403.Text = "3" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_404.Text = "4" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_405.Text = "5" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_406.Text = "6" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_407.Text = "7" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_408.Text = "8" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_409.Text = "9" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_410.Text = "10" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_500.Text = "0" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_501.Text = "1" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_502.Text = "2" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_503.Text = "3" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_504.Text = "4" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_505.Text = "5" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_506.Text = "6" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_507.Text = "7" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_508.Text = "8" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_509.Text = "9" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_510.Text = "10" & mstrSoftFace(2520)
        frmAdj4816.lblAdjMode_600.Text = mstrSoftFace(2521)
        frmAdj4816.chkAdj4816_2.Text = mstrSoftFace(2522)
        frmAdj4816.chkAdj4816_3.Text = mstrSoftFace(2523)
        frmAdj4816.chkAdj4816_4.Text = mstrSoftFace(2524)
        frmAdj4816.chkAdj4816_5.Text = mstrSoftFace(2525)
        frmAdj4816.chkAdj4816_6.Text = mstrSoftFace(2526)
        frmAdj4816.gbMemory_0.Text = mstrSoftFace(2527)

        frmAdj4816.btnAdj4816_6.Text = mstrSoftFace(2528)

        frmAdj4816.btnAdj4816_5.Text = mstrSoftFace(2533)
        frmAdj4816.btnAdj4816_9.Text = mstrSoftFace(2534)
        frmAdj4816.btnAdj4816_7.Text = mstrSoftFace(2529)
        frmAdj4816.btnAdj4816_8.Text = mstrSoftFace(2530)
        frmAdj4816.btnAdj4816_14.Text = mstrSoftFace(2538)
        frmAdj4816.radSs_ZiMo_0.Text = mstrSoftFace(2531)
        frmAdj4816.radSs_ZiMo_1.Text = mstrSoftFace(2532)

        frmAdj4816.gbAdj4816_2.Text = mstrSoftFace(1815)
        frmAdj4816.gbAdj4816_3.Text = mstrSoftFace(1816)
        frmAdj4816.gbAdj4816_4.Text = mstrSoftFace(1817)
        frmAdj4816.chkAdj4816_7.Text = mstrSoftFace(1818)
        frmAdj4816.chkAdj4816_8.Text = mstrSoftFace(1821)
        frmAdj4816.chkAdj4816_9.Text = mstrSoftFace(1823)
        frmAdj4816.lblAdjMode_700.Text = mstrSoftFace(1819)
        frmAdj4816.lblAdjMode_701.Text = mstrSoftFace(1820)
        frmAdj4816.lblAdjMode_702.Text = mstrSoftFace(1822)
        frmAdj4816.lblAdjMode_703.Text = mstrSoftFace(1824)
        frmAdj4816.lblAdjMode_704.Text = mstrSoftFace(1826)
        frmAdj4816.lblAdjMode_705.Text = mstrSoftFace(1827)
        frmAdj4816.lblAdjMode_706.Text = mstrSoftFace(1828)
        frmAdj4816.lblAdjMode_707.Text = mstrSoftFace(1829)
        frmAdj4816.lblAdjMode_708.Text = mstrSoftFace(1830)

        '启动自动档位设定
        frmAdj4816.gbHighPwrAllSet.Text = mstrSoftFace(2625)
        frmAdj4816.lblHighPwrStartFre.Text = mstrSoftFace(2628)
        frmAdj4816.lblHighPwrEndFre.Text = mstrSoftFace(2629)
        frmAdj4816.lblHighPwrSetValue.Text = mstrSoftFace(2630)
        frmAdj4816.btnAdj4816_15.Text = mstrSoftFace(2631)
        frmAdj4816.gbMidPwrAllSet.Text = mstrSoftFace(2626)
        frmAdj4816.lblMidPwrStartFre.Text = mstrSoftFace(2628)
        frmAdj4816.lblMidPwrEndFre.Text = mstrSoftFace(2629)
        frmAdj4816.lblMidPwrSetValue.Text = mstrSoftFace(2630)
        frmAdj4816.btnAdj4816_16.Text = mstrSoftFace(2632)
        frmAdj4816.gbLowPwrAllSet.Text = mstrSoftFace(2627)
        frmAdj4816.lblLowPwrStartFre.Text = mstrSoftFace(2628)
        frmAdj4816.lblLowPwrEndFre.Text = mstrSoftFace(2629)
        frmAdj4816.lblLowPwrSetValue.Text = mstrSoftFace(2630)
        frmAdj4816.btnAdj4816_17.Text = mstrSoftFace(2633)
        frmAdj4816.gbWideAllSet.Text = mstrSoftFace(2634)
        frmAdj4816.lblWideStartFre.Text = mstrSoftFace(2628)
        frmAdj4816.lblWideEndFre.Text = mstrSoftFace(2629)
        frmAdj4816.lblWideSig.Text = mstrSoftFace(2514)
        frmAdj4816.lblWideNoise.Text = mstrSoftFace(2515)
        frmAdj4816.btnAdj4816_18.Text = mstrSoftFace(2635)
        frmAdj4816.gbNarrowAllSet.Text = mstrSoftFace(2636)
        frmAdj4816.lblNarrowStartFre.Text = mstrSoftFace(2628)
        frmAdj4816.lblNarrowEndFre.Text = mstrSoftFace(2629)
        frmAdj4816.lblNarrowSig.Text = mstrSoftFace(2516)
        frmAdj4816.lblNarrowNoise.Text = mstrSoftFace(2517)
        frmAdj4816.btnAdj4816_19.Text = mstrSoftFace(2637)

        If gbOnlyAdjMode Then
            frmAdj4816.chkAdj4816_0.Checked = True
            ' The ini value must be exactly "True" to leave chkAdj4816_1 unchecked; any other text
            ' checks it.
            If ReadIni("Soft_Cfg", "AdjModeNoWrCh") = "True" Then
                frmAdj4816.chkAdj4816_1.Checked = False

            Else
                frmAdj4816.chkAdj4816_1.Checked = True
            End If

        End If

        Return True
Err_:
        ShowErr("modAdj4816->InitAdj4816Face")
        Return False
    End Function

    ''' <summary>
    ''' Builds tables 0 and &amp;H10 to &amp;H14 of arrgbytBatAdParaSort; other tables keep whatever
    ''' they hold. arrgiBatAdVolt is shared scratch overwritten for each table, so every block must
    ''' assign all 13 rows. A row left out would keep the previous table's value.
    ''' </summary>
    Public Function Adj4816FetchAdBatCmp() As Boolean
        ' Each tag byte is set before its conversion call because the checksum covers it. Table 0
        ' uses tag 0 and scale 15360/15840. Tables &H10 to &H14 use tags &H40 to &H44 and scale
        ' 15360/27390.
        arrgbytBatAdParaSort(&H0, 1) = &H0
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 150
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 3 * 100 + 15
        arrgiBatAdVolt(&H2, 0) = 2 * 100
        arrgiBatAdVolt(&H2, 1) = 3 * 100 + 25
        arrgiBatAdVolt(&H3, 0) = 3 * 100 + 20
        arrgiBatAdVolt(&H3, 1) = 3 * 100 + 30
        arrgiBatAdVolt(&H4, 0) = 3 * 100 + 26
        arrgiBatAdVolt(&H4, 1) = 3 * 100 + 40
        arrgiBatAdVolt(&H5, 0) = 3 * 100 + 30
        arrgiBatAdVolt(&H5, 1) = 3 * 100 + 60
        arrgiBatAdVolt(&H6, 0) = 3 * 100 + 55
        arrgiBatAdVolt(&H6, 1) = 3 * 100 + 80
        arrgiBatAdVolt(&H7, 0) = 3 * 100 + 75
        arrgiBatAdVolt(&H7, 1) = 4 * 100 + 5
        arrgiBatAdVolt(&H8, 0) = 4 * 100
        arrgiBatAdVolt(&H8, 1) = 5 * 100 + 35
        arrgiBatAdVolt(&H9, 0) = 5 * 100 + 25
        ' From row 9's high entry onward every value is 65536, so those bytes end up as &HFFFF in
        ' the table.
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H0, 1024 * 15, 15840)

        '给定数据*********************************************************************************
        arrgbytBatAdParaSort(&H10, 1) = &H40
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 5 * 70
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 8 * 70
        arrgiBatAdVolt(&H2, 0) = (4 * 100 + 50)
        arrgiBatAdVolt(&H2, 1) = 8 * 70 + 10
        arrgiBatAdVolt(&H3, 0) = 8 * 70
        arrgiBatAdVolt(&H3, 1) = 8 * 70 + 50
        arrgiBatAdVolt(&H4, 0) = 8 * 70 + 35
        arrgiBatAdVolt(&H4, 1) = 9 * 70 + 10
        arrgiBatAdVolt(&H5, 0) = 9 * 70 + 5
        arrgiBatAdVolt(&H5, 1) = 10 * 70 + 10
        arrgiBatAdVolt(&H6, 0) = 10 * 70 + 5
        arrgiBatAdVolt(&H6, 1) = 10 * 70 + 60
        arrgiBatAdVolt(&H7, 0) = 10 * 70 + 55
        arrgiBatAdVolt(&H7, 1) = 11 * 70 + 40
        arrgiBatAdVolt(&H8, 0) = 11 * 70 + 35
        arrgiBatAdVolt(&H8, 1) = 13 * 70 + 20
        arrgiBatAdVolt(&H9, 0) = 13 * 70 + 10
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H10, 1024 * 15, 27390)

        '给定的数据***********************************************************************************
        arrgbytBatAdParaSort(&H11, 1) = &H41
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 5 * 70
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 8 * 70
        arrgiBatAdVolt(&H2, 0) = (4 * 100 + 50)
        arrgiBatAdVolt(&H2, 1) = 8 * 70 + 10
        arrgiBatAdVolt(&H3, 0) = 8 * 70
        arrgiBatAdVolt(&H3, 1) = 8 * 70 + 50
        arrgiBatAdVolt(&H4, 0) = 8 * 70 + 35
        arrgiBatAdVolt(&H4, 1) = (9 * 70 + 15)
        arrgiBatAdVolt(&H5, 0) = 9 * 70 + 10
        arrgiBatAdVolt(&H5, 1) = 10 * 70 + 10
        arrgiBatAdVolt(&H6, 0) = 10 * 70 + 5
        arrgiBatAdVolt(&H6, 1) = 10 * 70 + 60
        arrgiBatAdVolt(&H7, 0) = 10 * 70 + 55
        arrgiBatAdVolt(&H7, 1) = 11 * 70 + 40
        arrgiBatAdVolt(&H8, 0) = 11 * 70 + 35
        arrgiBatAdVolt(&H8, 1) = 13 * 70 + 20
        arrgiBatAdVolt(&H9, 0) = 13 * 70 + 10
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H11, 1024 * 15, 27390)

        arrgbytBatAdParaSort(&H12, 1) = &H42
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 5 * 70
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 8 * 70
        arrgiBatAdVolt(&H2, 0) = (4 * 100 + 50)
        arrgiBatAdVolt(&H2, 1) = 8 * 70 + 10
        arrgiBatAdVolt(&H3, 0) = 8 * 70
        arrgiBatAdVolt(&H3, 1) = 8 * 70 + 50
        arrgiBatAdVolt(&H4, 0) = 8 * 70 + 35
        arrgiBatAdVolt(&H4, 1) = 9 * 70 + 20
        arrgiBatAdVolt(&H5, 0) = 9 * 70 + 15
        arrgiBatAdVolt(&H5, 1) = 10 * 70 + 10
        arrgiBatAdVolt(&H6, 0) = 10 * 70 + 5
        arrgiBatAdVolt(&H6, 1) = 10 * 70 + 60
        arrgiBatAdVolt(&H7, 0) = 10 * 70 + 55
        arrgiBatAdVolt(&H7, 1) = 11 * 70 + 40
        arrgiBatAdVolt(&H8, 0) = 11 * 70 + 35
        arrgiBatAdVolt(&H8, 1) = 13 * 70 + 20
        arrgiBatAdVolt(&H9, 0) = 13 * 70 + 10
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H12, 1024 * 15, 27390)
        arrgbytBatAdParaSort(&H13, 1) = &H43
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 5 * 70
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 8 * 70
        arrgiBatAdVolt(&H2, 0) = (4 * 100 + 50)
        arrgiBatAdVolt(&H2, 1) = 8 * 70 + 10
        arrgiBatAdVolt(&H3, 0) = 8 * 70
        arrgiBatAdVolt(&H3, 1) = 8 * 70 + 50
        arrgiBatAdVolt(&H4, 0) = 8 * 70 + 35
        arrgiBatAdVolt(&H4, 1) = (9 * 70 + 50)
        arrgiBatAdVolt(&H5, 0) = (9 * 70 + 45)
        arrgiBatAdVolt(&H5, 1) = 10 * 70 + 20
        arrgiBatAdVolt(&H6, 0) = 10 * 70 + 15
        arrgiBatAdVolt(&H6, 1) = 10 * 70 + 60
        arrgiBatAdVolt(&H7, 0) = 10 * 70 + 55
        arrgiBatAdVolt(&H7, 1) = 11 * 70 + 40
        arrgiBatAdVolt(&H8, 0) = 11 * 70 + 35
        arrgiBatAdVolt(&H8, 1) = 13 * 70 + 20
        arrgiBatAdVolt(&H9, 0) = 13 * 70 + 10
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H13, 1024 * 15, 27390)
        arrgbytBatAdParaSort(&H14, 1) = &H44
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 5 * 70
        arrgiBatAdVolt(&H1, 0) = 1 * 100
        arrgiBatAdVolt(&H1, 1) = 8 * 70
        arrgiBatAdVolt(&H2, 0) = (4 * 100 + 50)
        arrgiBatAdVolt(&H2, 1) = 8 * 70 + 10
        arrgiBatAdVolt(&H3, 0) = 8 * 70
        arrgiBatAdVolt(&H3, 1) = 8 * 70 + 50
        arrgiBatAdVolt(&H4, 0) = 8 * 70 + 35
        arrgiBatAdVolt(&H4, 1) = 9 * 70 + 60
        arrgiBatAdVolt(&H5, 0) = 9 * 70 + 55
        arrgiBatAdVolt(&H5, 1) = (10 * 70 + 20)
        arrgiBatAdVolt(&H6, 0) = 10 * 70 + 15
        arrgiBatAdVolt(&H6, 1) = 10 * 70 + 60
        arrgiBatAdVolt(&H7, 0) = 10 * 70 + 55
        arrgiBatAdVolt(&H7, 1) = 11 * 70 + 40
        arrgiBatAdVolt(&H8, 0) = 11 * 70 + 35
        arrgiBatAdVolt(&H8, 1) = 13 * 70 + 20
        arrgiBatAdVolt(&H9, 0) = 13 * 70 + 10
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        Adj4816_4819BatVoltToAdCmpAddChk(&H14, 1024 * 15, 27390)
        Return True
    End Function

    ''' <summary>
    ''' Converts the 13 threshold pairs in arrgiBatAdVolt into table iSort of arrgbytBatAdParaSort.
    ''' Index 0 holds the checksum, index 1 the tag (written by the caller), and indexes 2 to 53 the
    ''' thresholds. The scale is iRatioFeiZi / iRatioFeiMu; iRatioFeiMu must not be zero. There is
    ''' no error handler, so any exception reaches the caller.
    ''' </summary>
    Public Function Adj4816_4819BatVoltToAdCmpAddChk(ByVal iSort As Integer, ByVal iRatioFeiZi As Integer, ByVal iRatioFeiMu As Integer) As Boolean
        Dim iVoltAdTemp As Integer
        For i = 0 To 12
            ' The value 65536 marks an open entry. It skips scaling and is stored as 65535, bytes
            ' &HFF &HFF. Every other value must be non-negative, its product with iRatioFeiZi must
            ' fit an Integer, and the scaled result must not exceed 65535. Otherwise a Byte
            ' conversion below throws.
            If arrgiBatAdVolt(i, 0) = 65536 Then
                iVoltAdTemp = 65535
            Else
                iVoltAdTemp = arrgiBatAdVolt(i, 0)
                ' Multiplying before the integer divide keeps precision, and the remainder is
                ' dropped rather than rounded. Example for table &H10: 930 × 15360 = 14284800, and
                ' \ 27390 gives 521 (&H209).
                iVoltAdTemp = iVoltAdTemp * iRatioFeiZi
                iVoltAdTemp = iVoltAdTemp \ iRatioFeiMu
            End If

            ' Row i starts at offset 2 + 4*i: low threshold first, then high, each low byte first.
            ' Row 12 ends at index 53, the last of the 54 bytes. Example: 521 is stored as &H09,
            ' &H02.
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 0) = CType((iVoltAdTemp Mod (&H1 * &H100)), Byte)
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 1) = CType((iVoltAdTemp \ (&H1 * &H100)), Byte)
            If arrgiBatAdVolt(i, 1) = 65536 Then
                iVoltAdTemp = 65535
            Else
                ' Example for table 0, row 0: 150 × 15360 = 2304000, and \ 15840 = 145, stored as
                ' &H91, &H00.
                iVoltAdTemp = arrgiBatAdVolt(i, 1)
                iVoltAdTemp = iVoltAdTemp * iRatioFeiZi
                iVoltAdTemp = iVoltAdTemp \ iRatioFeiMu
            End If
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 2) = CType((iVoltAdTemp Mod (&H1 * &H100)), Byte)
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 3) = CType((iVoltAdTemp \ (&H1 * &H100)), Byte)
        Next
        ' The seed is 90 (&H5A), the same as the serial frame checksum. Bytes 1 to 53 are summed,
        ' tag included, and the low byte of the total goes to index 0. The tag must therefore be
        ' written before this call.
        Dim iAdd As Integer = (5 * 16) + 10
        For iCnt = 1 To 53

            iAdd += CType(arrgbytBatAdParaSort(iSort, iCnt), Integer)
        Next
        arrgbytBatAdParaSort(iSort, 0) = CType((iAdd Mod &H100), Byte)
        Return True
    End Function

    ''' <summary>
    ''' Assigns all 5 × 16 entries of arrgbytEncKeySort, so nothing depends on earlier contents.
    ''' Always returns True.
    ''' </summary>
    Public Function Adj4816FetchEncKeySort() As Boolean
        arrgbytEncKeySort(&H0, &H0) = &HA
        arrgbytEncKeySort(&H0, &H1) = &HD
        arrgbytEncKeySort(&H0, &H2) = &H9
        arrgbytEncKeySort(&H0, &H3) = &HE
        arrgbytEncKeySort(&H0, &H4) = &HB
        arrgbytEncKeySort(&H0, &H5) = &HC
        arrgbytEncKeySort(&H0, &H6) = &H8
        arrgbytEncKeySort(&H0, &H7) = &HF
        arrgbytEncKeySort(&H0, &H8) = &H5
        arrgbytEncKeySort(&H0, &H9) = &H2
        arrgbytEncKeySort(&H0, &HA) = &H6
        arrgbytEncKeySort(&H0, &HB) = &H1
        arrgbytEncKeySort(&H0, &HC) = &H4
        arrgbytEncKeySort(&H0, &HD) = &H3
        arrgbytEncKeySort(&H0, &HE) = &H7
        arrgbytEncKeySort(&H0, &HF) = &H0

        arrgbytEncKeySort(&H1, &H0) = &HA
        arrgbytEncKeySort(&H1, &H1) = &HD
        arrgbytEncKeySort(&H1, &H2) = &H5
        arrgbytEncKeySort(&H1, &H3) = &H4
        arrgbytEncKeySort(&H1, &H4) = &HB
        arrgbytEncKeySort(&H1, &H5) = &H3
        arrgbytEncKeySort(&H1, &H6) = &H2
        arrgbytEncKeySort(&H1, &H7) = &HC
        arrgbytEncKeySort(&H1, &H8) = &H1
        arrgbytEncKeySort(&H1, &H9) = &H0
        arrgbytEncKeySort(&H1, &HA) = &HE
        arrgbytEncKeySort(&H1, &HB) = &H9
        arrgbytEncKeySort(&H1, &HC) = &H6
        arrgbytEncKeySort(&H1, &HD) = &H7
        arrgbytEncKeySort(&H1, &HE) = &HF
        arrgbytEncKeySort(&H1, &HF) = &H8

        arrgbytEncKeySort(&H2, &H0) = &HA
        arrgbytEncKeySort(&H2, &H1) = &HD
        arrgbytEncKeySort(&H2, &H2) = &H9
        arrgbytEncKeySort(&H2, &H3) = &HE
        arrgbytEncKeySort(&H2, &H4) = &HB
        arrgbytEncKeySort(&H2, &H5) = &HC
        arrgbytEncKeySort(&H2, &H6) = &H8
        arrgbytEncKeySort(&H2, &H7) = &HF
        arrgbytEncKeySort(&H2, &H8) = &H5
        arrgbytEncKeySort(&H2, &H9) = &H2
        arrgbytEncKeySort(&H2, &HA) = &H6
        arrgbytEncKeySort(&H2, &HB) = &H1
        arrgbytEncKeySort(&H2, &HC) = &H4
        arrgbytEncKeySort(&H2, &HD) = &H3
        arrgbytEncKeySort(&H2, &HE) = &H7
        arrgbytEncKeySort(&H2, &HF) = &H3

        arrgbytEncKeySort(&H3, &H0) = &HA
        arrgbytEncKeySort(&H3, &H1) = &HD
        arrgbytEncKeySort(&H3, &H2) = &H9
        arrgbytEncKeySort(&H3, &H3) = &HE
        arrgbytEncKeySort(&H3, &H4) = &HB
        arrgbytEncKeySort(&H3, &H5) = &HC
        arrgbytEncKeySort(&H3, &H6) = &H8
        arrgbytEncKeySort(&H3, &H7) = &HF
        arrgbytEncKeySort(&H3, &H8) = &H5
        arrgbytEncKeySort(&H3, &H9) = &H2
        arrgbytEncKeySort(&H3, &HA) = &H6
        arrgbytEncKeySort(&H3, &HB) = &H1
        arrgbytEncKeySort(&H3, &HC) = &H4
        arrgbytEncKeySort(&H3, &HD) = &H3
        arrgbytEncKeySort(&H3, &HE) = &H7
        arrgbytEncKeySort(&H3, &HF) = &H2

        arrgbytEncKeySort(&H4, &H0) = &HA
        arrgbytEncKeySort(&H4, &H1) = &HD
        arrgbytEncKeySort(&H4, &H2) = &H9
        arrgbytEncKeySort(&H4, &H3) = &HE
        arrgbytEncKeySort(&H4, &H4) = &HB
        arrgbytEncKeySort(&H4, &H5) = &HC
        arrgbytEncKeySort(&H4, &H6) = &H8
        arrgbytEncKeySort(&H4, &H7) = &HF
        arrgbytEncKeySort(&H4, &H8) = &H5
        arrgbytEncKeySort(&H4, &H9) = &H2
        arrgbytEncKeySort(&H4, &HA) = &H6
        arrgbytEncKeySort(&H4, &HB) = &H1
        arrgbytEncKeySort(&H4, &HC) = &H4
        arrgbytEncKeySort(&H4, &HD) = &H3
        arrgbytEncKeySort(&H4, &HE) = &H7
        arrgbytEncKeySort(&H4, &HF) = &H1
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds cboAdj4816_OnLineAdj_NowAdj from the checked items. Item k reads its first column
    ''' from cboBegin(2k) and its last from cboBegin(2k+1). Items 0 to 3 are high power, 4 to 7 mid
    ''' and 8 to 11 low.
    ''' </summary>
    Public Function Adj_InitOnLinePwrAdj() As Boolean
        On Error GoTo Err_
        Dim i, iEndIndex, iMhzIndex, j As Integer
        Dim strHml As String
        Dim chkAdjItem(12 - 1) As CheckBox
        Dim cboBegin(12 - 1), cboEnd(12 - 1) As ComboBox
        chkAdjItem = New CheckBox() {frmAdj4816.chkAdj4816_OnLineAdj_0, frmAdj4816.chkAdj4816_OnLineAdj_1, frmAdj4816.chkAdj4816_OnLineAdj_2, frmAdj4816.chkAdj4816_OnLineAdj_3, _
                                        frmAdj4816.chkAdj4816_OnLineAdj_20, frmAdj4816.chkAdj4816_OnLineAdj_21, frmAdj4816.chkAdj4816_OnLineAdj_22, frmAdj4816.chkAdj4816_OnLineAdj_23, _
                                        frmAdj4816.chkAdj4816_OnLineAdj_40, frmAdj4816.chkAdj4816_OnLineAdj_41, frmAdj4816.chkAdj4816_OnLineAdj_42, frmAdj4816.chkAdj4816_OnLineAdj_43}
        cboBegin = New ComboBox() {frmAdj4816.cboAdj4816_OnLineAdj_0, frmAdj4816.cboAdj4816_OnLineAdj_1, frmAdj4816.cboAdj4816_OnLineAdj_2, frmAdj4816.cboAdj4816_OnLineAdj_3, frmAdj4816.cboAdj4816_OnLineAdj_4, frmAdj4816.cboAdj4816_OnLineAdj_5, frmAdj4816.cboAdj4816_OnLineAdj_6, frmAdj4816.cboAdj4816_OnLineAdj_7, _
                                    frmAdj4816.cboAdj4816_OnLineAdj_20, frmAdj4816.cboAdj4816_OnLineAdj_21, frmAdj4816.cboAdj4816_OnLineAdj_22, frmAdj4816.cboAdj4816_OnLineAdj_23, frmAdj4816.cboAdj4816_OnLineAdj_24, frmAdj4816.cboAdj4816_OnLineAdj_25, frmAdj4816.cboAdj4816_OnLineAdj_26, frmAdj4816.cboAdj4816_OnLineAdj_27, _
                                    frmAdj4816.cboAdj4816_OnLineAdj_40, frmAdj4816.cboAdj4816_OnLineAdj_41, frmAdj4816.cboAdj4816_OnLineAdj_42, frmAdj4816.cboAdj4816_OnLineAdj_43, frmAdj4816.cboAdj4816_OnLineAdj_44, frmAdj4816.cboAdj4816_OnLineAdj_45, frmAdj4816.cboAdj4816_OnLineAdj_46, frmAdj4816.cboAdj4816_OnLineAdj_47}

        ' The list is cleared first, so it reflects only the current checkboxes and ranges, and
        ' any earlier selection is lost.
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Clear()
        For iMhzIndex = 0 To 12 - 1
            If iMhzIndex <= 3 Then
                ' Each prefix is exactly 11 characters with H, M or L first.
                ' Adj_SwiOnLinePwrAdjItem reads the band from character 1, its label text from
                ' characters 6 and 7, and the number from character 12 on. A prefix of another
                ' length breaks all three reads.
                strHml = "High_高功 __ "
            ElseIf iMhzIndex <= 7 Then
                strHml = "Mid _中功 __ "
            Else
                strHml = "Low _低功 __ "
            End If
            If chkAdjItem(iMhzIndex).Checked Then
                i = cboBegin(iMhzIndex * 2).SelectedIndex
                iEndIndex = cboBegin((iMhzIndex * 2) + 1).SelectedIndex
                ' A range is skipped when either combo has no selection (-1) or the end lies
                ' before the start. Both bounds are inclusive.
                If (i <> -1) And (iEndIndex <> -1) Then
                    If iEndIndex >= i Then
                        For j = i To iEndIndex
                            ' The entry holds the column index times 10, so index 3 becomes "…30".
                            ' Adj_SwiOnLinePwrAdjItem divides by 10 to get 3 back.
                            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Add(strHml & CStr(j * 10))
                        Next
                    End If
                End If
            End If
        Next

        Return True
' On error the function reaches its end without a Return and gives the default False.
Err_:
        ShowErr("modAdj4816->Adj_InitOnLinePwrAdj")
    End Function
    ''' <summary>
    ''' Moves the current online item. iUd 0 selects the previous entry and iUd 1 the next; any
    ''' other value keeps the selection and only re-reads it. Nothing happens unless chkAdj4816_11
    ''' is checked. The function sets gstrOnLineAdjPowerHml, switches tcAdj4816_5 to the matching
    ''' tab and updates giOnLineAdjPowerFreArr.
    ''' </summary>
    Public Function Adj_SwiOnLinePwrAdjItem(ByVal iUd As Integer) As Boolean
        On Error GoTo Err_
        Dim strHml, str1 As String
        Dim iCnt As Integer
        If frmAdj4816.chkAdj4816_11.Checked = True Then
            ' The timer armed by Adj_OnLinePwrAdjComOp is stopped before the item changes.
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False
            If iUd = 0 Then
                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' At the top, or with no selection (-1), the first entry is selected. The move
                    ' never wraps.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex <= 0 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex = 0
                    Else
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex -= 1
                    End If
                End If
            ElseIf iUd = 1 Then
                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' At the last entry the selection stays where it is.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex < frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count - 1 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex += 1
                    End If
                End If
            End If
            ' With an empty list or no selection the text is empty. The band then becomes "", no
            ' tab is switched, and giOnLineAdjPowerFreArr keeps its earlier value because the
            ' block below is skipped.
            strHml = Mid(frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Text, 1, 1)
            gstrOnLineAdjPowerHml = strHml
            If strHml = "H" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 0 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(0)
                End If
            ElseIf strHml = "M" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 1 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(1)
                End If
            ElseIf strHml = "L" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 2 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(2)
                End If
            End If

            str1 = frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Text
            If Not str1 = "" Then
                ' Example: "Mid _中功 __ 30" yields the two characters at positions 6 and 7, then "
                ' 30MHz", and giOnLineAdjPowerFreArr = 30 \ 10 = 3. If the text after position 11
                ' is not a number, CInt throws and the handler reports it.
                frmAdj4816.lblAdj4816_OnLineAdj_0.Text = Mid(str1, 6, 2) & " " + Mid(str1, &H1 * &HC, Len(str1) - (&H1 * &HC) + 1) + "MHz"
                ' The status text from the previous exchange is cleared for the new item.
                frmAdj4816.lblAdj4816_OnLineAdj_1.Text = ""
                giOnLineAdjPowerFreArr = CInt(Mid(str1, &H1 * &HC, Len(str1) - (&H1 * &HC) + 1)) \ 10
            End If
        End If
        Return True
Err_:
        ShowErr("modAdj4816->Adj_SwiOnLinePwrAdjItem")
    End Function
    ''' <summary>
    ''' Changes the power value of the current online item and sends it. The column is
    ''' giOnLineAdjPowerFreArr, in the High, Mid or Low row chosen by gstrOnLineAdjPowerHml. iUd 0
    ''' steps down to a floor of 0. iUd 1 steps up to a ceiling of 255. iUd 2 and unlisted values
    ''' resend the current value. iUd 256 to 511 sets the value to iUd − 256.
    ''' </summary>
    Public Function Adj_SwiOnLinePwrAdjDat(ByVal iUd As Integer) As Boolean
        Dim combo_Column, gcboPwrLow_Row As ComboBox()
        Dim str, strHml, str1 As String
        Dim iCnt As Integer
        Dim i As Integer

        combo_Column = New ComboBox() {frmAdj4816.cboAdj4819_PwrHigh_0, frmAdj4816.cboAdj4819_PwrHigh_1, frmAdj4816.cboAdj4819_PwrHigh_2, frmAdj4816.cboAdj4819_PwrHigh_3, frmAdj4816.cboAdj4819_PwrHigh_4, frmAdj4816.cboAdj4819_PwrHigh_5, frmAdj4816.cboAdj4819_PwrHigh_6, frmAdj4816.cboAdj4819_PwrHigh_7, _
                                        frmAdj4816.cboAdj4819_PwrHigh_8, frmAdj4816.cboAdj4819_PwrHigh_9, frmAdj4816.cboAdj4819_PwrHigh_10, frmAdj4816.cboAdj4819_PwrHigh_11, _
                                        frmAdj4816.cboAdj4819_PwrHigh_12, frmAdj4816.cboAdj4819_PwrHigh_13, frmAdj4816.cboAdj4819_PwrHigh_14, _
                                        frmAdj4816.cboAdj4819_PwrHigh_15, frmAdj4816.cboAdj4819_PwrHigh_16, frmAdj4816.cboAdj4819_PwrHigh_17, _
                                        frmAdj4816.cboAdj4819_PwrHigh_18, frmAdj4816.cboAdj4819_PwrHigh_19, frmAdj4816.cboAdj4819_PwrHigh_20, _
                                        frmAdj4816.cboAdj4819_PwrHigh_21, frmAdj4816.cboAdj4819_PwrHigh_22, frmAdj4816.cboAdj4819_PwrHigh_23, _
                                        frmAdj4816.cboAdj4819_PwrHigh_24, frmAdj4816.cboAdj4819_PwrHigh_25, frmAdj4816.cboAdj4819_PwrHigh_26, _
                                        frmAdj4816.cboAdj4819_PwrHigh_27, frmAdj4816.cboAdj4819_PwrHigh_28, frmAdj4816.cboAdj4819_PwrHigh_29, _
                                        frmAdj4816.cboAdj4819_PwrHigh_30, frmAdj4816.cboAdj4819_PwrHigh_31, frmAdj4816.cboAdj4819_PwrHigh_32, _
                                        frmAdj4816.cboAdj4819_PwrHigh_33, frmAdj4816.cboAdj4819_PwrHigh_34, frmAdj4816.cboAdj4819_PwrHigh_35, frmAdj4816.cboAdj4819_PwrHigh_36, _
                                        frmAdj4816.cboAdj4819_PwrHigh_37, frmAdj4816.cboAdj4819_PwrHigh_38, frmAdj4816.cboAdj4819_PwrHigh_39, _
                                        frmAdj4816.cboAdj4819_PwrHigh_40, frmAdj4816.cboAdj4819_PwrHigh_41, frmAdj4816.cboAdj4819_PwrHigh_42, _
                                        frmAdj4816.cboAdj4819_PwrHigh_43, frmAdj4816.cboAdj4819_PwrHigh_44, frmAdj4816.cboAdj4819_PwrHigh_45, _
                                        frmAdj4816.cboAdj4819_PwrHigh_46, frmAdj4816.cboAdj4819_PwrHigh_47, frmAdj4816.cboAdj4819_PwrHigh_48, _
                                        frmAdj4816.cboAdj4819_PwrHigh_49, frmAdj4816.cboAdj4819_PwrHigh_50, frmAdj4816.cboAdj4819_PwrHigh_51, _
                                        frmAdj4816.cboAdj4819_PwrHigh_52, frmAdj4816.cboAdj4819_PwrHigh_53, frmAdj4816.cboAdj4819_PwrHigh_54, _
                                        frmAdj4816.cboAdj4819_PwrHigh_55, frmAdj4816.cboAdj4819_PwrHigh_56, frmAdj4816.cboAdj4819_PwrHigh_57, _
                                        frmAdj4816.cboAdj4819_PwrHigh_58, frmAdj4816.cboAdj4819_PwrHigh_59, frmAdj4816.cboAdj4819_PwrHigh_60, _
                                        frmAdj4816.cboAdj4819_PwrHigh_61, frmAdj4816.cboAdj4819_PwrHigh_62, frmAdj4816.cboAdj4819_PwrHigh_63, _
                                        frmAdj4816.cboAdj4819_PwrHigh_64, frmAdj4816.cboAdj4819_PwrHigh_65, frmAdj4816.cboAdj4819_PwrHigh_66}
        Dim cboPwrMid_Column As ComboBox() = New ComboBox() {frmAdj4816.cboAdj4819_PwrMid_0, frmAdj4816.cboAdj4819_PwrMid_1, frmAdj4816.cboAdj4819_PwrMid_2, frmAdj4816.cboAdj4819_PwrMid_3, frmAdj4816.cboAdj4819_PwrMid_4, frmAdj4816.cboAdj4819_PwrMid_5, frmAdj4816.cboAdj4819_PwrMid_6, frmAdj4816.cboAdj4819_PwrMid_7, _
                                    frmAdj4816.cboAdj4819_PwrMid_8, frmAdj4816.cboAdj4819_PwrMid_9, frmAdj4816.cboAdj4819_PwrMid_10, frmAdj4816.cboAdj4819_PwrMid_11, _
                                    frmAdj4816.cboAdj4819_PwrMid_12, frmAdj4816.cboAdj4819_PwrMid_13, frmAdj4816.cboAdj4819_PwrMid_14, _
                                    frmAdj4816.cboAdj4819_PwrMid_15, frmAdj4816.cboAdj4819_PwrMid_16, frmAdj4816.cboAdj4819_PwrMid_17, _
                                    frmAdj4816.cboAdj4819_PwrMid_18, frmAdj4816.cboAdj4819_PwrMid_19, frmAdj4816.cboAdj4819_PwrMid_20, _
                                    frmAdj4816.cboAdj4819_PwrMid_21, frmAdj4816.cboAdj4819_PwrMid_22, frmAdj4816.cboAdj4819_PwrMid_23, _
                                    frmAdj4816.cboAdj4819_PwrMid_24, frmAdj4816.cboAdj4819_PwrMid_25, frmAdj4816.cboAdj4819_PwrMid_26, _
                                    frmAdj4816.cboAdj4819_PwrMid_27, frmAdj4816.cboAdj4819_PwrMid_28, frmAdj4816.cboAdj4819_PwrMid_29, _
                                    frmAdj4816.cboAdj4819_PwrMid_30, frmAdj4816.cboAdj4819_PwrMid_31, frmAdj4816.cboAdj4819_PwrMid_32, _
                                    frmAdj4816.cboAdj4819_PwrMid_33, frmAdj4816.cboAdj4819_PwrMid_34, frmAdj4816.cboAdj4819_PwrMid_35, frmAdj4816.cboAdj4819_PwrMid_36, _
                                    frmAdj4816.cboAdj4819_PwrMid_37, frmAdj4816.cboAdj4819_PwrMid_38, frmAdj4816.cboAdj4819_PwrMid_39, _
                                    frmAdj4816.cboAdj4819_PwrMid_40, frmAdj4816.cboAdj4819_PwrMid_41, frmAdj4816.cboAdj4819_PwrMid_42, _
                                    frmAdj4816.cboAdj4819_PwrMid_43, frmAdj4816.cboAdj4819_PwrMid_44, frmAdj4816.cboAdj4819_PwrMid_45, _
                                    frmAdj4816.cboAdj4819_PwrMid_46, frmAdj4816.cboAdj4819_PwrMid_47, frmAdj4816.cboAdj4819_PwrMid_48, _
                                    frmAdj4816.cboAdj4819_PwrMid_49, frmAdj4816.cboAdj4819_PwrMid_50, frmAdj4816.cboAdj4819_PwrMid_51, _
                                    frmAdj4816.cboAdj4819_PwrMid_52, frmAdj4816.cboAdj4819_PwrMid_53, frmAdj4816.cboAdj4819_PwrMid_54, _
                                    frmAdj4816.cboAdj4819_PwrMid_55, frmAdj4816.cboAdj4819_PwrMid_56, frmAdj4816.cboAdj4819_PwrMid_57, _
                                    frmAdj4816.cboAdj4819_PwrMid_58, frmAdj4816.cboAdj4819_PwrMid_59, frmAdj4816.cboAdj4819_PwrMid_60, _
                                    frmAdj4816.cboAdj4819_PwrMid_61, frmAdj4816.cboAdj4819_PwrMid_62, frmAdj4816.cboAdj4819_PwrMid_63, _
                                    frmAdj4816.cboAdj4819_PwrMid_64, frmAdj4816.cboAdj4819_PwrMid_65, frmAdj4816.cboAdj4819_PwrMid_66}
        Dim cboPwrLow_Column As ComboBox() = New ComboBox() {frmAdj4816.cboAdj4819_PwrLow_0, frmAdj4816.cboAdj4819_PwrLow_1, frmAdj4816.cboAdj4819_PwrLow_2, frmAdj4816.cboAdj4819_PwrLow_3, frmAdj4816.cboAdj4819_PwrLow_4, frmAdj4816.cboAdj4819_PwrLow_5, frmAdj4816.cboAdj4819_PwrLow_6, frmAdj4816.cboAdj4819_PwrLow_7, _
                                   frmAdj4816.cboAdj4819_PwrLow_8, frmAdj4816.cboAdj4819_PwrLow_9, frmAdj4816.cboAdj4819_PwrLow_10, frmAdj4816.cboAdj4819_PwrLow_11, _
                                   frmAdj4816.cboAdj4819_PwrLow_12, frmAdj4816.cboAdj4819_PwrLow_13, frmAdj4816.cboAdj4819_PwrLow_14, _
                                   frmAdj4816.cboAdj4819_PwrLow_15, frmAdj4816.cboAdj4819_PwrLow_16, frmAdj4816.cboAdj4819_PwrLow_17, _
                                   frmAdj4816.cboAdj4819_PwrLow_18, frmAdj4816.cboAdj4819_PwrLow_19, frmAdj4816.cboAdj4819_PwrLow_20, _
                                   frmAdj4816.cboAdj4819_PwrLow_21, frmAdj4816.cboAdj4819_PwrLow_22, frmAdj4816.cboAdj4819_PwrLow_23, _
                                   frmAdj4816.cboAdj4819_PwrLow_24, frmAdj4816.cboAdj4819_PwrLow_25, frmAdj4816.cboAdj4819_PwrLow_26, _
                                   frmAdj4816.cboAdj4819_PwrLow_27, frmAdj4816.cboAdj4819_PwrLow_28, frmAdj4816.cboAdj4819_PwrLow_29, _
                                   frmAdj4816.cboAdj4819_PwrLow_30, frmAdj4816.cboAdj4819_PwrLow_31, frmAdj4816.cboAdj4819_PwrLow_32, _
                                   frmAdj4816.cboAdj4819_PwrLow_33, frmAdj4816.cboAdj4819_PwrLow_34, frmAdj4816.cboAdj4819_PwrLow_35, frmAdj4816.cboAdj4819_PwrLow_36, _
                                   frmAdj4816.cboAdj4819_PwrLow_37, frmAdj4816.cboAdj4819_PwrLow_38, frmAdj4816.cboAdj4819_PwrLow_39, _
                                   frmAdj4816.cboAdj4819_PwrLow_40, frmAdj4816.cboAdj4819_PwrLow_41, frmAdj4816.cboAdj4819_PwrLow_42, _
                                   frmAdj4816.cboAdj4819_PwrLow_43, frmAdj4816.cboAdj4819_PwrLow_44, frmAdj4816.cboAdj4819_PwrLow_45, _
                                   frmAdj4816.cboAdj4819_PwrLow_46, frmAdj4816.cboAdj4819_PwrLow_47, frmAdj4816.cboAdj4819_PwrLow_48, _
                                   frmAdj4816.cboAdj4819_PwrLow_49, frmAdj4816.cboAdj4819_PwrLow_50, frmAdj4816.cboAdj4819_PwrLow_51, _
                                   frmAdj4816.cboAdj4819_PwrLow_52, frmAdj4816.cboAdj4819_PwrLow_53, frmAdj4816.cboAdj4819_PwrLow_54, _
                                   frmAdj4816.cboAdj4819_PwrLow_55, frmAdj4816.cboAdj4819_PwrLow_56, frmAdj4816.cboAdj4819_PwrLow_57, _
                                   frmAdj4816.cboAdj4819_PwrLow_58, frmAdj4816.cboAdj4819_PwrLow_59, frmAdj4816.cboAdj4819_PwrLow_60, _
                                   frmAdj4816.cboAdj4819_PwrLow_61, frmAdj4816.cboAdj4819_PwrLow_62, frmAdj4816.cboAdj4819_PwrLow_63, _
                                   frmAdj4816.cboAdj4819_PwrLow_64, frmAdj4816.cboAdj4819_PwrLow_65, frmAdj4816.cboAdj4819_PwrLow_66}

        ' If gstrOnLineAdjPowerHml is none of "H", "M" or "L", i keeps its initial 0 and no combo
        ' is read or written.
        If gstrOnLineAdjPowerHml = "H" Then
            i = combo_Column(giOnLineAdjPowerFreArr).SelectedIndex
        ElseIf gstrOnLineAdjPowerHml = "M" Then
            i = cboPwrMid_Column(giOnLineAdjPowerFreArr).SelectedIndex
        ElseIf gstrOnLineAdjPowerHml = "L" Then
            i = cboPwrLow_Column(giOnLineAdjPowerFreArr).SelectedIndex
        End If

        If iUd = 0 Then
            If i > 0 Then
                i -= 1
            End If
        ElseIf iUd = 1 Then
            ' Values up to 255 reach SelectedIndex below. A combo with fewer items throws there,
            ' and with no handler here the exception goes to the caller. From no selection (-1),
            ' iUd 1 gives 0.
            If i < 255 Then
                i += 1
            End If
        ElseIf iUd = 2 Then
        ElseIf iUd >= 256 And iUd <= 511 Then
            ' 256 maps to 0 and 511 to 255, so one argument carries either a step command or an
            ' absolute value.
            i = CType(iUd - 256, Integer)
        End If
        ' The label is set before the send, so it shows the requested value even when the exchange
        ' fails.
        frmAdj4816.lblAdj4816_OnLineAdj_2.Text = CStr(i)
        If gstrOnLineAdjPowerHml = "H" Then
            combo_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        ElseIf gstrOnLineAdjPowerHml = "M" Then
            cboPwrMid_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        ElseIf gstrOnLineAdjPowerHml = "L" Then
            cboPwrLow_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        End If

        ' The value is sent even when it did not change, as with iUd 2 or at a limit.
        Adj_OnLinePwrAdjComOp(i)
        Return True
    End Function
    Public Function Adj_OnLinePwrAdjComOp(ByVal iPwrAdjDat As Integer) As Boolean
        On Error GoTo Err_
        Dim byteTempH1, byteTempL1 As Byte
        Dim l, j As Integer
        Dim str As String
        ' The value is recorded before the busy check. A call that arrives while an exchange is
        ' running still leaves its value as the latest request, even though that call sends
        ' nothing itself.
        giOnLineAdjPwr_LastAdjDat = iPwrAdjDat
        ' The 100 ms timer is armed on every call, whether or not a frame goes out. If it is
        ' already running, its interval and state are left as they are.
        If Not frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled Then
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Interval = 100
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = True
        End If


        ' While gbOnLineAdjComming is set, a second exchange cannot start; such a call returns
        ' True without sending. The checkbox and item list are disabled for the duration, so the
        ' current item cannot change mid-exchange.
        If gbPwrOnLineAdjEnable And Not gbOnLineAdjComming Then
            gbOnLineAdjComming = True
            frmAdj4816.chkAdj4816_11.Enabled = False
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = False
            str = "尝试通信..."
            HintComProcess(str)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
            DelayNms(100, 1)

            ' The port is reopened when it is closed or when giComBps is not &H1C200 (115200).
            ' giComBps is switched only for OpenPort and restored afterwards. When the saved rate
            ' differs, this condition therefore holds on every call, and OpenPort runs each time.
            If Not frmPcCom.comCommun.IsOpen Or Not giComBps = &H1C200 Then
                Dim iBps As Integer
                iBps = giComBps
                giComBps = &H1C200
                If OpenPort() = False Then
                    str = "接收设定的串口数据:打开串口失败!"
                    HintComProcess(str)
                    frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
                    ' On an open failure all busy state is undone before returning False. The
                    ' failure counter is not changed.
                    giComBps = iBps
                    gbOnLineAdjComming = False
                    frmAdj4816.chkAdj4816_11.Enabled = True
                    frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
                    Return False
                End If
                giComBps = iBps
            End If

            gbytComTx(&H0) = CType(&H3 * &H10 + &H6, Byte)
            gbytComTx(&H1) = &H63
            gbytComTx(&H2) = &H7
            gbytComTx(&H3) = &H25
            gbytComTx(&H4) = &H6
            If frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = -1 Then
                frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = 0
            End If
            ' The MHz combo text must be a whole number from 0 to 255, or the Byte conversion
            ' throws into the handler. With no selection, the first entry is used.
            gbytComTx(&H5) = CType(frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.Text, Byte)
            ' Byte 6 is giOnLineAdjPowerFreArr written as two BCD digits, so column 13 becomes
            ' &H13 and column 24 becomes &H24. This holds for 0 to 99, which covers columns 0 to
            ' 66.
            gbytComTx(&H6) = CType(((giOnLineAdjPowerFreArr \ 10) * &H10) + (giOnLineAdjPowerFreArr Mod 10), Byte)
            ' The tests compare the BCD byte, so &H13 means column 13 and &H18 means column 18.
            ' Both cases also change byte 5, so a different byte 6 value changes two bytes of the
            ' frame.
            If gbytComTx(&H6) = &H13 Then
                gbytComTx(&H5) = CType(gbytComTx(&H5) Or &H60, Byte)
            End If
            If gbytComTx(&H6) = &H18 Then
                gbytComTx(&H5) = &H39
                gbytComTx(&H6) = &H17
            End If
            ' The * operator binds tighter than Mod, so this is iPwrAdjDat Mod 256. Values 0 to
            ' 255 pass unchanged. A negative value leaves a negative remainder, the Byte
            ' conversion throws, and the handler at Err_ runs.
            gbytComTx(&H7) = CType(iPwrAdjDat Mod &H1 * &H100, Byte)
            ' The band code is 2 for "H" and 1 for "M". Anything else, including an empty string,
            ' sends 0.
            If gstrOnLineAdjPowerHml = "H" Then
                gbytComTx(&H8) = &H2
            ElseIf gstrOnLineAdjPowerHml = "M" Then
                gbytComTx(&H8) = &H1
            Else
                gbytComTx(&H8) = &H0
            End If

            ' The checksum is seed 90 (&H5A) plus bytes 0 to 8, keeping the low byte. Example: the
            ' five header bytes sum to 203. With byte 5 = 1, column 3, power 100 and band H, the
            ' total is 90 + 203 + 1 + 3 + 100 + 2 = 399, and 399 Mod 256 = 143 (&H8F) goes in byte
            ' 9.
            j = (&H5 * &H10) + &HA
            For l = 0 To 8
                j += gbytComTx(l)
            Next
            ' By the same precedence this is j Mod 256, the low byte of the sum.
            gbytComTx(&H9) = CType(j Mod &H1 * &H100, Byte)

            ' The expected reply header is filled before sending, so it is in place when the reply
            ' is read.
            gbytComRx_Cmp(&H0) = &H3 * &H10 + &H6
            gbytComRx_Cmp(&H1) = &H63
            ' &H2 + 8 is 10 bytes, the frame at indexes 0 to 9 built above.
            ComProtTxDat_RawData(&H2 + 8)
            If Origin_RxSetComDat(&H2, &H12C) Then
                str = "通信成功!"
                ' The timer stops only when the value just confirmed is still the latest one
                ' recorded. If another call stored a newer value during this exchange, the timer
                ' keeps running.
                If giOnLineAdjPwr_LastAdjDat = iPwrAdjDat Then
                    frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False
                End If
                giOnLineAdjPwr_ComFailMaxCnt = 0
            Else
                ' The text shows the count before it is incremented, so the first failure reads 0.
                str = "通信失败! " & giOnLineAdjPwr_ComFailMaxCnt
                giOnLineAdjPwr_ComFailMaxCnt += 1
                ' The limit is exceeded on the 13th consecutive failure. chkAdj4816_11 is then
                ' unchecked, which turns Adj_SwiOnLinePwrAdjItem into a no-op, and the counter
                ' starts again. Any success resets it to 0.
                If giOnLineAdjPwr_ComFailMaxCnt > ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT Then
                    frmAdj4816.chkAdj4816_11.Checked = False
                    giOnLineAdjPwr_ComFailMaxCnt = 0
                End If
            End If
            HintComProcess(str)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
            frmAdj4816.lblAdj4816_OnLineAdj_1.Text = str

            ' The busy flag is released here on both the success and failure paths. The handler
            ' below covers exceptions.
            gbOnLineAdjComming = False
            frmAdj4816.chkAdj4816_11.Enabled = True
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        End If
        Return True
' The handler releases the busy flag and re-enables the controls. Without this, a failed
' conversion above would leave gbOnLineAdjComming set, and every later call would skip its send.
Err_:
        ShowErr("modAdj4816->Adj_OnLinePwrAdjComOp")
        gbOnLineAdjComming = False
        frmAdj4816.chkAdj4816_11.Enabled = True
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        Return False
    End Function

    ''' <summary>
    ''' Shows the rows of one group (High, Mid or Low power, or squelch) whose index lies in
    ''' [iSelFir0, iSelLast0] or [iSelFir1, iSelLast1], both inclusive, and hides the rest. A range
    ''' whose first is greater than its last shows nothing. Callers pass all four bounds, but only
    ''' the one named by iIndex is saved. An unrecognised iIndex changes nothing and returns True.
    ''' </summary>
    Public Function Adj_ShowRange(ByVal iIndex As Integer, ByVal iSelFir0 As Integer, ByVal iSelLast0 As Integer, ByVal iSelFir1 As Integer, ByVal iSelLast1 As Integer) As Boolean
        On Error GoTo Err_
        Dim cboPwrH_ShowRange As ComboBox()
        Dim cboPwrM_ShowRange As ComboBox()
        Dim cboPwrL_ShowRange As ComboBox()
        Dim cboWide_ShowRange As ComboBox()
        Dim cboNarrow_ShowRange As ComboBox()
        Dim lblPwrH_ShowRange As Label()
        Dim lblPwrM_ShowRange As Label()
        Dim lblPwrL_ShowRange As Label()
        Dim lblSql_ShowRange As Label()
        Dim iLen As Integer
        cboPwrH_ShowRange = New ComboBox() {frmAdj4816.cboAdj4819_PwrHigh_0, frmAdj4816.cboAdj4819_PwrHigh_1, frmAdj4816.cboAdj4819_PwrHigh_2, frmAdj4816.cboAdj4819_PwrHigh_3, frmAdj4816.cboAdj4819_PwrHigh_4, _
                frmAdj4816.cboAdj4819_PwrHigh_5, frmAdj4816.cboAdj4819_PwrHigh_6, frmAdj4816.cboAdj4819_PwrHigh_7, frmAdj4816.cboAdj4819_PwrHigh_8, frmAdj4816.cboAdj4819_PwrHigh_9, _
                frmAdj4816.cboAdj4819_PwrHigh_10, frmAdj4816.cboAdj4819_PwrHigh_11, frmAdj4816.cboAdj4819_PwrHigh_12, frmAdj4816.cboAdj4819_PwrHigh_13, frmAdj4816.cboAdj4819_PwrHigh_14, _
                frmAdj4816.cboAdj4819_PwrHigh_15, frmAdj4816.cboAdj4819_PwrHigh_16, frmAdj4816.cboAdj4819_PwrHigh_17, frmAdj4816.cboAdj4819_PwrHigh_18, frmAdj4816.cboAdj4819_PwrHigh_19, _
                frmAdj4816.cboAdj4819_PwrHigh_20, frmAdj4816.cboAdj4819_PwrHigh_21, frmAdj4816.cboAdj4819_PwrHigh_22, frmAdj4816.cboAdj4819_PwrHigh_23, frmAdj4816.cboAdj4819_PwrHigh_24, _
                frmAdj4816.cboAdj4819_PwrHigh_25, frmAdj4816.cboAdj4819_PwrHigh_26, frmAdj4816.cboAdj4819_PwrHigh_27, frmAdj4816.cboAdj4819_PwrHigh_28, frmAdj4816.cboAdj4819_PwrHigh_29, _
                frmAdj4816.cboAdj4819_PwrHigh_30, frmAdj4816.cboAdj4819_PwrHigh_31, frmAdj4816.cboAdj4819_PwrHigh_32, frmAdj4816.cboAdj4819_PwrHigh_33, frmAdj4816.cboAdj4819_PwrHigh_34, _
                frmAdj4816.cboAdj4819_PwrHigh_35, frmAdj4816.cboAdj4819_PwrHigh_36, frmAdj4816.cboAdj4819_PwrHigh_37, frmAdj4816.cboAdj4819_PwrHigh_38, frmAdj4816.cboAdj4819_PwrHigh_39, _
                frmAdj4816.cboAdj4819_PwrHigh_40, frmAdj4816.cboAdj4819_PwrHigh_41, frmAdj4816.cboAdj4819_PwrHigh_42, frmAdj4816.cboAdj4819_PwrHigh_43, frmAdj4816.cboAdj4819_PwrHigh_44, _
                frmAdj4816.cboAdj4819_PwrHigh_45, frmAdj4816.cboAdj4819_PwrHigh_46, frmAdj4816.cboAdj4819_PwrHigh_47, frmAdj4816.cboAdj4819_PwrHigh_48, frmAdj4816.cboAdj4819_PwrHigh_49, _
                frmAdj4816.cboAdj4819_PwrHigh_50, frmAdj4816.cboAdj4819_PwrHigh_51, frmAdj4816.cboAdj4819_PwrHigh_52, frmAdj4816.cboAdj4819_PwrHigh_53, frmAdj4816.cboAdj4819_PwrHigh_54, _
                frmAdj4816.cboAdj4819_PwrHigh_55, frmAdj4816.cboAdj4819_PwrHigh_56, frmAdj4816.cboAdj4819_PwrHigh_57, frmAdj4816.cboAdj4819_PwrHigh_58, frmAdj4816.cboAdj4819_PwrHigh_59, _
                frmAdj4816.cboAdj4819_PwrHigh_60, frmAdj4816.cboAdj4819_PwrHigh_61, frmAdj4816.cboAdj4819_PwrHigh_62, frmAdj4816.cboAdj4819_PwrHigh_63, frmAdj4816.cboAdj4819_PwrHigh_64, _
                frmAdj4816.cboAdj4819_PwrHigh_65, frmAdj4816.cboAdj4819_PwrHigh_66}
        cboPwrM_ShowRange = New ComboBox() {frmAdj4816.cboAdj4819_PwrMid_0, frmAdj4816.cboAdj4819_PwrMid_1, frmAdj4816.cboAdj4819_PwrMid_2, frmAdj4816.cboAdj4819_PwrMid_3, frmAdj4816.cboAdj4819_PwrMid_4, _
                frmAdj4816.cboAdj4819_PwrMid_5, frmAdj4816.cboAdj4819_PwrMid_6, frmAdj4816.cboAdj4819_PwrMid_7, frmAdj4816.cboAdj4819_PwrMid_8, frmAdj4816.cboAdj4819_PwrMid_9, _
                frmAdj4816.cboAdj4819_PwrMid_10, frmAdj4816.cboAdj4819_PwrMid_11, frmAdj4816.cboAdj4819_PwrMid_12, frmAdj4816.cboAdj4819_PwrMid_13, frmAdj4816.cboAdj4819_PwrMid_14, _
                frmAdj4816.cboAdj4819_PwrMid_15, frmAdj4816.cboAdj4819_PwrMid_16, frmAdj4816.cboAdj4819_PwrMid_17, frmAdj4816.cboAdj4819_PwrMid_18, frmAdj4816.cboAdj4819_PwrMid_19, _
                frmAdj4816.cboAdj4819_PwrMid_20, frmAdj4816.cboAdj4819_PwrMid_21, frmAdj4816.cboAdj4819_PwrMid_22, frmAdj4816.cboAdj4819_PwrMid_23, frmAdj4816.cboAdj4819_PwrMid_24, _
                frmAdj4816.cboAdj4819_PwrMid_25, frmAdj4816.cboAdj4819_PwrMid_26, frmAdj4816.cboAdj4819_PwrMid_27, frmAdj4816.cboAdj4819_PwrMid_28, frmAdj4816.cboAdj4819_PwrMid_29, _
                frmAdj4816.cboAdj4819_PwrMid_30, frmAdj4816.cboAdj4819_PwrMid_31, frmAdj4816.cboAdj4819_PwrMid_32, frmAdj4816.cboAdj4819_PwrMid_33, frmAdj4816.cboAdj4819_PwrMid_34, _
                frmAdj4816.cboAdj4819_PwrMid_35, frmAdj4816.cboAdj4819_PwrMid_36, frmAdj4816.cboAdj4819_PwrMid_37, frmAdj4816.cboAdj4819_PwrMid_38, frmAdj4816.cboAdj4819_PwrMid_39, _
                frmAdj4816.cboAdj4819_PwrMid_40, frmAdj4816.cboAdj4819_PwrMid_41, frmAdj4816.cboAdj4819_PwrMid_42, frmAdj4816.cboAdj4819_PwrMid_43, frmAdj4816.cboAdj4819_PwrMid_44, _
                frmAdj4816.cboAdj4819_PwrMid_45, frmAdj4816.cboAdj4819_PwrMid_46, frmAdj4816.cboAdj4819_PwrMid_47, frmAdj4816.cboAdj4819_PwrMid_48, frmAdj4816.cboAdj4819_PwrMid_49, _
                frmAdj4816.cboAdj4819_PwrMid_50, frmAdj4816.cboAdj4819_PwrMid_51, frmAdj4816.cboAdj4819_PwrMid_52, frmAdj4816.cboAdj4819_PwrMid_53, frmAdj4816.cboAdj4819_PwrMid_54, _
                frmAdj4816.cboAdj4819_PwrMid_55, frmAdj4816.cboAdj4819_PwrMid_56, frmAdj4816.cboAdj4819_PwrMid_57, frmAdj4816.cboAdj4819_PwrMid_58, frmAdj4816.cboAdj4819_PwrMid_59, _
                frmAdj4816.cboAdj4819_PwrMid_60, frmAdj4816.cboAdj4819_PwrMid_61, frmAdj4816.cboAdj4819_PwrMid_62, frmAdj4816.cboAdj4819_PwrMid_63, frmAdj4816.cboAdj4819_PwrMid_64, _
                frmAdj4816.cboAdj4819_PwrMid_65, frmAdj4816.cboAdj4819_PwrMid_66}
        cboPwrL_ShowRange = New ComboBox() {frmAdj4816.cboAdj4819_PwrLow_0, frmAdj4816.cboAdj4819_PwrLow_1, frmAdj4816.cboAdj4819_PwrLow_2, frmAdj4816.cboAdj4819_PwrLow_3, frmAdj4816.cboAdj4819_PwrLow_4, _
                frmAdj4816.cboAdj4819_PwrLow_5, frmAdj4816.cboAdj4819_PwrLow_6, frmAdj4816.cboAdj4819_PwrLow_7, frmAdj4816.cboAdj4819_PwrLow_8, frmAdj4816.cboAdj4819_PwrLow_9, _
                frmAdj4816.cboAdj4819_PwrLow_10, frmAdj4816.cboAdj4819_PwrLow_11, frmAdj4816.cboAdj4819_PwrLow_12, frmAdj4816.cboAdj4819_PwrLow_13, frmAdj4816.cboAdj4819_PwrLow_14, _
                frmAdj4816.cboAdj4819_PwrLow_15, frmAdj4816.cboAdj4819_PwrLow_16, frmAdj4816.cboAdj4819_PwrLow_17, frmAdj4816.cboAdj4819_PwrLow_18, frmAdj4816.cboAdj4819_PwrLow_19, _
                frmAdj4816.cboAdj4819_PwrLow_20, frmAdj4816.cboAdj4819_PwrLow_21, frmAdj4816.cboAdj4819_PwrLow_22, frmAdj4816.cboAdj4819_PwrLow_23, frmAdj4816.cboAdj4819_PwrLow_24, _
                frmAdj4816.cboAdj4819_PwrLow_25, frmAdj4816.cboAdj4819_PwrLow_26, frmAdj4816.cboAdj4819_PwrLow_27, frmAdj4816.cboAdj4819_PwrLow_28, frmAdj4816.cboAdj4819_PwrLow_29, _
                frmAdj4816.cboAdj4819_PwrLow_30, frmAdj4816.cboAdj4819_PwrLow_31, frmAdj4816.cboAdj4819_PwrLow_32, frmAdj4816.cboAdj4819_PwrLow_33, frmAdj4816.cboAdj4819_PwrLow_34, _
                frmAdj4816.cboAdj4819_PwrLow_35, frmAdj4816.cboAdj4819_PwrLow_36, frmAdj4816.cboAdj4819_PwrLow_37, frmAdj4816.cboAdj4819_PwrLow_38, frmAdj4816.cboAdj4819_PwrLow_39, _
                frmAdj4816.cboAdj4819_PwrLow_40, frmAdj4816.cboAdj4819_PwrLow_41, frmAdj4816.cboAdj4819_PwrLow_42, frmAdj4816.cboAdj4819_PwrLow_43, frmAdj4816.cboAdj4819_PwrLow_44, _
                frmAdj4816.cboAdj4819_PwrLow_45, frmAdj4816.cboAdj4819_PwrLow_46, frmAdj4816.cboAdj4819_PwrLow_47, frmAdj4816.cboAdj4819_PwrLow_48, frmAdj4816.cboAdj4819_PwrLow_49, _
                frmAdj4816.cboAdj4819_PwrLow_50, frmAdj4816.cboAdj4819_PwrLow_51, frmAdj4816.cboAdj4819_PwrLow_52, frmAdj4816.cboAdj4819_PwrLow_53, frmAdj4816.cboAdj4819_PwrLow_54, _
                frmAdj4816.cboAdj4819_PwrLow_55, frmAdj4816.cboAdj4819_PwrLow_56, frmAdj4816.cboAdj4819_PwrLow_57, frmAdj4816.cboAdj4819_PwrLow_58, frmAdj4816.cboAdj4819_PwrLow_59, _
                frmAdj4816.cboAdj4819_PwrLow_60, frmAdj4816.cboAdj4819_PwrLow_61, frmAdj4816.cboAdj4819_PwrLow_62, frmAdj4816.cboAdj4819_PwrLow_63, frmAdj4816.cboAdj4819_PwrLow_64, _
                frmAdj4816.cboAdj4819_PwrLow_65, frmAdj4816.cboAdj4819_PwrLow_66}
        cboWide_ShowRange = New ComboBox() {frmAdj4816.cboAdj4819_AdjWideSql_0, frmAdj4816.cboAdj4819_AdjWideSql_1, frmAdj4816.cboAdj4819_AdjWideSql_2, frmAdj4816.cboAdj4819_AdjWideSql_3, frmAdj4816.cboAdj4819_AdjWideSql_4, _
                    frmAdj4816.cboAdj4819_AdjWideSql_5, frmAdj4816.cboAdj4819_AdjWideSql_6, frmAdj4816.cboAdj4819_AdjWideSql_7, frmAdj4816.cboAdj4819_AdjWideSql_8, frmAdj4816.cboAdj4819_AdjWideSql_9, _
                    frmAdj4816.cboAdj4819_AdjWideSql_10, frmAdj4816.cboAdj4819_AdjWideSql_11, frmAdj4816.cboAdj4819_AdjWideSql_12, frmAdj4816.cboAdj4819_AdjWideSql_13, frmAdj4816.cboAdj4819_AdjWideSql_14, _
                    frmAdj4816.cboAdj4819_AdjWideSql_15, frmAdj4816.cboAdj4819_AdjWideSql_16, frmAdj4816.cboAdj4819_AdjWideSql_17, frmAdj4816.cboAdj4819_AdjWideSql_18, frmAdj4816.cboAdj4819_AdjWideSql_19, _
                    frmAdj4816.cboAdj4819_AdjWideSql_20, frmAdj4816.cboAdj4819_AdjWideSql_21, frmAdj4816.cboAdj4819_AdjWideSql_22, frmAdj4816.cboAdj4819_AdjWideSql_23, frmAdj4816.cboAdj4819_AdjWideSql_24, _
                    frmAdj4816.cboAdj4819_AdjWideSql_25, frmAdj4816.cboAdj4819_AdjWideSql_26, frmAdj4816.cboAdj4819_AdjWideSql_27, frmAdj4816.cboAdj4819_AdjWideSql_28, frmAdj4816.cboAdj4819_AdjWideSql_29, _
                    frmAdj4816.cboAdj4819_AdjWideSql_30, frmAdj4816.cboAdj4819_AdjWideSql_31, frmAdj4816.cboAdj4819_AdjWideSql_32, frmAdj4816.cboAdj4819_AdjWideSql_33, frmAdj4816.cboAdj4819_AdjWideSql_34, _
                    frmAdj4816.cboAdj4819_AdjWideSql_35, frmAdj4816.cboAdj4819_AdjWideSql_36, frmAdj4816.cboAdj4819_AdjWideSql_37, frmAdj4816.cboAdj4819_AdjWideSql_38, frmAdj4816.cboAdj4819_AdjWideSql_39, _
                    frmAdj4816.cboAdj4819_AdjWideSql_40, frmAdj4816.cboAdj4819_AdjWideSql_41, frmAdj4816.cboAdj4819_AdjWideSql_42, frmAdj4816.cboAdj4819_AdjWideSql_43, frmAdj4816.cboAdj4819_AdjWideSql_44, _
                    frmAdj4816.cboAdj4819_AdjWideSql_45, frmAdj4816.cboAdj4819_AdjWideSql_46, frmAdj4816.cboAdj4819_AdjWideSql_47, frmAdj4816.cboAdj4819_AdjWideSql_48, frmAdj4816.cboAdj4819_AdjWideSql_49, _
                    frmAdj4816.cboAdj4819_AdjWideSql_50, frmAdj4816.cboAdj4819_AdjWideSql_51, frmAdj4816.cboAdj4819_AdjWideSql_52, frmAdj4816.cboAdj4819_AdjWideSql_53, frmAdj4816.cboAdj4819_AdjWideSql_54, _
                    frmAdj4816.cboAdj4819_AdjWideSql_55, frmAdj4816.cboAdj4819_AdjWideSql_56, frmAdj4816.cboAdj4819_AdjWideSql_57, frmAdj4816.cboAdj4819_AdjWideSql_58, frmAdj4816.cboAdj4819_AdjWideSql_59, _
                    frmAdj4816.cboAdj4819_AdjWideSql_60, frmAdj4816.cboAdj4819_AdjWideSql_61, frmAdj4816.cboAdj4819_AdjWideSql_62, frmAdj4816.cboAdj4819_AdjWideSql_63, frmAdj4816.cboAdj4819_AdjWideSql_64, _
                    frmAdj4816.cboAdj4819_AdjWideSql_65, frmAdj4816.cboAdj4819_AdjWideSql_66}
        cboNarrow_ShowRange = New ComboBox() {frmAdj4816.cboAdj4819_AdjNarrSql_0, frmAdj4816.cboAdj4819_AdjNarrSql_1, frmAdj4816.cboAdj4819_AdjNarrSql_2, frmAdj4816.cboAdj4819_AdjNarrSql_3, frmAdj4816.cboAdj4819_AdjNarrSql_4, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_5, frmAdj4816.cboAdj4819_AdjNarrSql_6, frmAdj4816.cboAdj4819_AdjNarrSql_7, frmAdj4816.cboAdj4819_AdjNarrSql_8, frmAdj4816.cboAdj4819_AdjNarrSql_9, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_10, frmAdj4816.cboAdj4819_AdjNarrSql_11, frmAdj4816.cboAdj4819_AdjNarrSql_12, frmAdj4816.cboAdj4819_AdjNarrSql_13, frmAdj4816.cboAdj4819_AdjNarrSql_14, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_15, frmAdj4816.cboAdj4819_AdjNarrSql_16, frmAdj4816.cboAdj4819_AdjNarrSql_17, frmAdj4816.cboAdj4819_AdjNarrSql_18, frmAdj4816.cboAdj4819_AdjNarrSql_19, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_20, frmAdj4816.cboAdj4819_AdjNarrSql_21, frmAdj4816.cboAdj4819_AdjNarrSql_22, frmAdj4816.cboAdj4819_AdjNarrSql_23, frmAdj4816.cboAdj4819_AdjNarrSql_24, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_25, frmAdj4816.cboAdj4819_AdjNarrSql_26, frmAdj4816.cboAdj4819_AdjNarrSql_27, frmAdj4816.cboAdj4819_AdjNarrSql_28, frmAdj4816.cboAdj4819_AdjNarrSql_29, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_30, frmAdj4816.cboAdj4819_AdjNarrSql_31, frmAdj4816.cboAdj4819_AdjNarrSql_32, frmAdj4816.cboAdj4819_AdjNarrSql_33, frmAdj4816.cboAdj4819_AdjNarrSql_34, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_35, frmAdj4816.cboAdj4819_AdjNarrSql_36, frmAdj4816.cboAdj4819_AdjNarrSql_37, frmAdj4816.cboAdj4819_AdjNarrSql_38, frmAdj4816.cboAdj4819_AdjNarrSql_39, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_40, frmAdj4816.cboAdj4819_AdjNarrSql_41, frmAdj4816.cboAdj4819_AdjNarrSql_42, frmAdj4816.cboAdj4819_AdjNarrSql_43, frmAdj4816.cboAdj4819_AdjNarrSql_44, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_45, frmAdj4816.cboAdj4819_AdjNarrSql_46, frmAdj4816.cboAdj4819_AdjNarrSql_47, frmAdj4816.cboAdj4819_AdjNarrSql_48, frmAdj4816.cboAdj4819_AdjNarrSql_49, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_50, frmAdj4816.cboAdj4819_AdjNarrSql_51, frmAdj4816.cboAdj4819_AdjNarrSql_52, frmAdj4816.cboAdj4819_AdjNarrSql_53, frmAdj4816.cboAdj4819_AdjNarrSql_54, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_55, frmAdj4816.cboAdj4819_AdjNarrSql_56, frmAdj4816.cboAdj4819_AdjNarrSql_57, frmAdj4816.cboAdj4819_AdjNarrSql_58, frmAdj4816.cboAdj4819_AdjNarrSql_59, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_60, frmAdj4816.cboAdj4819_AdjNarrSql_61, frmAdj4816.cboAdj4819_AdjNarrSql_62, frmAdj4816.cboAdj4819_AdjNarrSql_63, frmAdj4816.cboAdj4819_AdjNarrSql_64, _
                        frmAdj4816.cboAdj4819_AdjNarrSql_65, frmAdj4816.cboAdj4819_AdjNarrSql_66}
        lblPwrH_ShowRange = New Label() {frmAdj4816.lblAdj4819_PwrHigh_0, frmAdj4816.lblAdj4819_PwrHigh_1, frmAdj4816.lblAdj4819_PwrHigh_2, frmAdj4816.lblAdj4819_PwrHigh_3, frmAdj4816.lblAdj4819_PwrHigh_4, _
                    frmAdj4816.lblAdj4819_PwrHigh_5, frmAdj4816.lblAdj4819_PwrHigh_6, frmAdj4816.lblAdj4819_PwrHigh_7, frmAdj4816.lblAdj4819_PwrHigh_8, frmAdj4816.lblAdj4819_PwrHigh_9, _
                    frmAdj4816.lblAdj4819_PwrHigh_10, frmAdj4816.lblAdj4819_PwrHigh_11, frmAdj4816.lblAdj4819_PwrHigh_12, frmAdj4816.lblAdj4819_PwrHigh_13, frmAdj4816.lblAdj4819_PwrHigh_14, _
                    frmAdj4816.lblAdj4819_PwrHigh_15, frmAdj4816.lblAdj4819_PwrHigh_16, frmAdj4816.lblAdj4819_PwrHigh_17, frmAdj4816.lblAdj4819_PwrHigh_18, frmAdj4816.lblAdj4819_PwrHigh_19, _
                    frmAdj4816.lblAdj4819_PwrHigh_20, frmAdj4816.lblAdj4819_PwrHigh_21, frmAdj4816.lblAdj4819_PwrHigh_22, frmAdj4816.lblAdj4819_PwrHigh_23, frmAdj4816.lblAdj4819_PwrHigh_24, _
                    frmAdj4816.lblAdj4819_PwrHigh_25, frmAdj4816.lblAdj4819_PwrHigh_26, frmAdj4816.lblAdj4819_PwrHigh_27, frmAdj4816.lblAdj4819_PwrHigh_28, frmAdj4816.lblAdj4819_PwrHigh_29, _
                    frmAdj4816.lblAdj4819_PwrHigh_30, frmAdj4816.lblAdj4819_PwrHigh_31, frmAdj4816.lblAdj4819_PwrHigh_32, frmAdj4816.lblAdj4819_PwrHigh_33, frmAdj4816.lblAdj4819_PwrHigh_34, _
                    frmAdj4816.lblAdj4819_PwrHigh_35, frmAdj4816.lblAdj4819_PwrHigh_36, frmAdj4816.lblAdj4819_PwrHigh_37, frmAdj4816.lblAdj4819_PwrHigh_38, frmAdj4816.lblAdj4819_PwrHigh_39, _
                    frmAdj4816.lblAdj4819_PwrHigh_40, frmAdj4816.lblAdj4819_PwrHigh_41, frmAdj4816.lblAdj4819_PwrHigh_42, frmAdj4816.lblAdj4819_PwrHigh_43, frmAdj4816.lblAdj4819_PwrHigh_44, _
                    frmAdj4816.lblAdj4819_PwrHigh_45, frmAdj4816.lblAdj4819_PwrHigh_46, frmAdj4816.lblAdj4819_PwrHigh_47, frmAdj4816.lblAdj4819_PwrHigh_48, frmAdj4816.lblAdj4819_PwrHigh_49, _
                    frmAdj4816.lblAdj4819_PwrHigh_50, frmAdj4816.lblAdj4819_PwrHigh_51, frmAdj4816.lblAdj4819_PwrHigh_52, frmAdj4816.lblAdj4819_PwrHigh_53, frmAdj4816.lblAdj4819_PwrHigh_54, _
                    frmAdj4816.lblAdj4819_PwrHigh_55, frmAdj4816.lblAdj4819_PwrHigh_56, frmAdj4816.lblAdj4819_PwrHigh_57, frmAdj4816.lblAdj4819_PwrHigh_58, frmAdj4816.lblAdj4819_PwrHigh_59, _
                    frmAdj4816.lblAdj4819_PwrHigh_60, frmAdj4816.lblAdj4819_PwrHigh_61, frmAdj4816.lblAdj4819_PwrHigh_62, frmAdj4816.lblAdj4819_PwrHigh_63, frmAdj4816.lblAdj4819_PwrHigh_64, _
                    frmAdj4816.lblAdj4819_PwrHigh_65, frmAdj4816.lblAdj4819_PwrHigh_66}
        lblPwrM_ShowRange = New Label() {frmAdj4816.lblAdj4819_PwrMid_0, frmAdj4816.lblAdj4819_PwrMid_1, frmAdj4816.lblAdj4819_PwrMid_2, frmAdj4816.lblAdj4819_PwrMid_3, frmAdj4816.lblAdj4819_PwrMid_4, _
                    frmAdj4816.lblAdj4819_PwrMid_5, frmAdj4816.lblAdj4819_PwrMid_6, frmAdj4816.lblAdj4819_PwrMid_7, frmAdj4816.lblAdj4819_PwrMid_8, frmAdj4816.lblAdj4819_PwrMid_9, _
                    frmAdj4816.lblAdj4819_PwrMid_10, frmAdj4816.lblAdj4819_PwrMid_11, frmAdj4816.lblAdj4819_PwrMid_12, frmAdj4816.lblAdj4819_PwrMid_13, frmAdj4816.lblAdj4819_PwrMid_14, _
                    frmAdj4816.lblAdj4819_PwrMid_15, frmAdj4816.lblAdj4819_PwrMid_16, frmAdj4816.lblAdj4819_PwrMid_17, frmAdj4816.lblAdj4819_PwrMid_18, frmAdj4816.lblAdj4819_PwrMid_19, _
                    frmAdj4816.lblAdj4819_PwrMid_20, frmAdj4816.lblAdj4819_PwrMid_21, frmAdj4816.lblAdj4819_PwrMid_22, frmAdj4816.lblAdj4819_PwrMid_23, frmAdj4816.lblAdj4819_PwrMid_24, _
                    frmAdj4816.lblAdj4819_PwrMid_25, frmAdj4816.lblAdj4819_PwrMid_26, frmAdj4816.lblAdj4819_PwrMid_27, frmAdj4816.lblAdj4819_PwrMid_28, frmAdj4816.lblAdj4819_PwrMid_29, _
                    frmAdj4816.lblAdj4819_PwrMid_30, frmAdj4816.lblAdj4819_PwrMid_31, frmAdj4816.lblAdj4819_PwrMid_32, frmAdj4816.lblAdj4819_PwrMid_33, frmAdj4816.lblAdj4819_PwrMid_34, _
                    frmAdj4816.lblAdj4819_PwrMid_35, frmAdj4816.lblAdj4819_PwrMid_36, frmAdj4816.lblAdj4819_PwrMid_37, frmAdj4816.lblAdj4819_PwrMid_38, frmAdj4816.lblAdj4819_PwrMid_39, _
                    frmAdj4816.lblAdj4819_PwrMid_40, frmAdj4816.lblAdj4819_PwrMid_41, frmAdj4816.lblAdj4819_PwrMid_42, frmAdj4816.lblAdj4819_PwrMid_43, frmAdj4816.lblAdj4819_PwrMid_44, _
                    frmAdj4816.lblAdj4819_PwrMid_45, frmAdj4816.lblAdj4819_PwrMid_46, frmAdj4816.lblAdj4819_PwrMid_47, frmAdj4816.lblAdj4819_PwrMid_48, frmAdj4816.lblAdj4819_PwrMid_49, _
                    frmAdj4816.lblAdj4819_PwrMid_50, frmAdj4816.lblAdj4819_PwrMid_51, frmAdj4816.lblAdj4819_PwrMid_52, frmAdj4816.lblAdj4819_PwrMid_53, frmAdj4816.lblAdj4819_PwrMid_54, _
                    frmAdj4816.lblAdj4819_PwrMid_55, frmAdj4816.lblAdj4819_PwrMid_56, frmAdj4816.lblAdj4819_PwrMid_57, frmAdj4816.lblAdj4819_PwrMid_58, frmAdj4816.lblAdj4819_PwrMid_59, _
                    frmAdj4816.lblAdj4819_PwrMid_60, frmAdj4816.lblAdj4819_PwrMid_61, frmAdj4816.lblAdj4819_PwrMid_62, frmAdj4816.lblAdj4819_PwrMid_63, frmAdj4816.lblAdj4819_PwrMid_64, _
                    frmAdj4816.lblAdj4819_PwrMid_65, frmAdj4816.lblAdj4819_PwrMid_66}
        lblPwrL_ShowRange = New Label() {frmAdj4816.lblAdj4819_PwrLow_0, frmAdj4816.lblAdj4819_PwrLow_1, frmAdj4816.lblAdj4819_PwrLow_2, frmAdj4816.lblAdj4819_PwrLow_3, frmAdj4816.lblAdj4819_PwrLow_4, _
                    frmAdj4816.lblAdj4819_PwrLow_5, frmAdj4816.lblAdj4819_PwrLow_6, frmAdj4816.lblAdj4819_PwrLow_7, frmAdj4816.lblAdj4819_PwrLow_8, frmAdj4816.lblAdj4819_PwrLow_9, _
                    frmAdj4816.lblAdj4819_PwrLow_10, frmAdj4816.lblAdj4819_PwrLow_11, frmAdj4816.lblAdj4819_PwrLow_12, frmAdj4816.lblAdj4819_PwrLow_13, frmAdj4816.lblAdj4819_PwrLow_14, _
                    frmAdj4816.lblAdj4819_PwrLow_15, frmAdj4816.lblAdj4819_PwrLow_16, frmAdj4816.lblAdj4819_PwrLow_17, frmAdj4816.lblAdj4819_PwrLow_18, frmAdj4816.lblAdj4819_PwrLow_19, _
                    frmAdj4816.lblAdj4819_PwrLow_20, frmAdj4816.lblAdj4819_PwrLow_21, frmAdj4816.lblAdj4819_PwrLow_22, frmAdj4816.lblAdj4819_PwrLow_23, frmAdj4816.lblAdj4819_PwrLow_24, _
                    frmAdj4816.lblAdj4819_PwrLow_25, frmAdj4816.lblAdj4819_PwrLow_26, frmAdj4816.lblAdj4819_PwrLow_27, frmAdj4816.lblAdj4819_PwrLow_28, frmAdj4816.lblAdj4819_PwrLow_29, _
                    frmAdj4816.lblAdj4819_PwrLow_30, frmAdj4816.lblAdj4819_PwrLow_31, frmAdj4816.lblAdj4819_PwrLow_32, frmAdj4816.lblAdj4819_PwrLow_33, frmAdj4816.lblAdj4819_PwrLow_34, _
                    frmAdj4816.lblAdj4819_PwrLow_35, frmAdj4816.lblAdj4819_PwrLow_36, frmAdj4816.lblAdj4819_PwrLow_37, frmAdj4816.lblAdj4819_PwrLow_38, frmAdj4816.lblAdj4819_PwrLow_39, _
                    frmAdj4816.lblAdj4819_PwrLow_40, frmAdj4816.lblAdj4819_PwrLow_41, frmAdj4816.lblAdj4819_PwrLow_42, frmAdj4816.lblAdj4819_PwrLow_43, frmAdj4816.lblAdj4819_PwrLow_44, _
                    frmAdj4816.lblAdj4819_PwrLow_45, frmAdj4816.lblAdj4819_PwrLow_46, frmAdj4816.lblAdj4819_PwrLow_47, frmAdj4816.lblAdj4819_PwrLow_48, frmAdj4816.lblAdj4819_PwrLow_49, _
                    frmAdj4816.lblAdj4819_PwrLow_50, frmAdj4816.lblAdj4819_PwrLow_51, frmAdj4816.lblAdj4819_PwrLow_52, frmAdj4816.lblAdj4819_PwrLow_53, frmAdj4816.lblAdj4819_PwrLow_54, _
                    frmAdj4816.lblAdj4819_PwrLow_55, frmAdj4816.lblAdj4819_PwrLow_56, frmAdj4816.lblAdj4819_PwrLow_57, frmAdj4816.lblAdj4819_PwrLow_58, frmAdj4816.lblAdj4819_PwrLow_59, _
                    frmAdj4816.lblAdj4819_PwrLow_60, frmAdj4816.lblAdj4819_PwrLow_61, frmAdj4816.lblAdj4819_PwrLow_62, frmAdj4816.lblAdj4819_PwrLow_63, frmAdj4816.lblAdj4819_PwrLow_64, _
                    frmAdj4816.lblAdj4819_PwrLow_65, frmAdj4816.lblAdj4819_PwrLow_66}
        lblSql_ShowRange = New Label() {frmAdj4816.lblAdj4819_Sql_0, frmAdj4816.lblAdj4819_Sql_1, frmAdj4816.lblAdj4819_Sql_2, frmAdj4816.lblAdj4819_Sql_3, frmAdj4816.lblAdj4819_Sql_4, _
                    frmAdj4816.lblAdj4819_Sql_5, frmAdj4816.lblAdj4819_Sql_6, frmAdj4816.lblAdj4819_Sql_7, frmAdj4816.lblAdj4819_Sql_8, frmAdj4816.lblAdj4819_Sql_9, _
                    frmAdj4816.lblAdj4819_Sql_10, frmAdj4816.lblAdj4819_Sql_11, frmAdj4816.lblAdj4819_Sql_12, frmAdj4816.lblAdj4819_Sql_13, frmAdj4816.lblAdj4819_Sql_14, _
                    frmAdj4816.lblAdj4819_Sql_15, frmAdj4816.lblAdj4819_Sql_16, frmAdj4816.lblAdj4819_Sql_17, frmAdj4816.lblAdj4819_Sql_18, frmAdj4816.lblAdj4819_Sql_19, _
                    frmAdj4816.lblAdj4819_Sql_20, frmAdj4816.lblAdj4819_Sql_21, frmAdj4816.lblAdj4819_Sql_22, frmAdj4816.lblAdj4819_Sql_23, frmAdj4816.lblAdj4819_Sql_24, _
                    frmAdj4816.lblAdj4819_Sql_25, frmAdj4816.lblAdj4819_Sql_26, frmAdj4816.lblAdj4819_Sql_27, frmAdj4816.lblAdj4819_Sql_28, frmAdj4816.lblAdj4819_Sql_29, _
                    frmAdj4816.lblAdj4819_Sql_30, frmAdj4816.lblAdj4819_Sql_31, frmAdj4816.lblAdj4819_Sql_32, frmAdj4816.lblAdj4819_Sql_33, frmAdj4816.lblAdj4819_Sql_34, _
                    frmAdj4816.lblAdj4819_Sql_35, frmAdj4816.lblAdj4819_Sql_36, frmAdj4816.lblAdj4819_Sql_37, frmAdj4816.lblAdj4819_Sql_38, frmAdj4816.lblAdj4819_Sql_39, _
                    frmAdj4816.lblAdj4819_Sql_40, frmAdj4816.lblAdj4819_Sql_41, frmAdj4816.lblAdj4819_Sql_42, frmAdj4816.lblAdj4819_Sql_43, frmAdj4816.lblAdj4819_Sql_44, _
                    frmAdj4816.lblAdj4819_Sql_45, frmAdj4816.lblAdj4819_Sql_46, frmAdj4816.lblAdj4819_Sql_47, frmAdj4816.lblAdj4819_Sql_48, frmAdj4816.lblAdj4819_Sql_49, _
                    frmAdj4816.lblAdj4819_Sql_50, frmAdj4816.lblAdj4819_Sql_51, frmAdj4816.lblAdj4819_Sql_52, frmAdj4816.lblAdj4819_Sql_53, frmAdj4816.lblAdj4819_Sql_54, _
                    frmAdj4816.lblAdj4819_Sql_55, frmAdj4816.lblAdj4819_Sql_56, frmAdj4816.lblAdj4819_Sql_57, frmAdj4816.lblAdj4819_Sql_58, frmAdj4816.lblAdj4819_Sql_59, _
                    frmAdj4816.lblAdj4819_Sql_60, frmAdj4816.lblAdj4819_Sql_61, frmAdj4816.lblAdj4819_Sql_62, frmAdj4816.lblAdj4819_Sql_63, frmAdj4816.lblAdj4819_Sql_64, _
                    frmAdj4816.lblAdj4819_Sql_65, frmAdj4816.lblAdj4819_Sql_66}

        ' Each group's codes follow one pattern: base is low 0, base+1 is high 0, base+&HA is low
        ' 1 and base+&HB is high 1. The bases are &HDA02 for High, &HDA04 for Mid, &HDA06 for Low
        ' and &HDA08 for squelch.
        If iIndex = &HDA02 Or iIndex = &HDA03 Or iIndex = &HDA0C Or iIndex = &HDA0D Then
            ' Every control array here holds 67 entries, 0 to 66, so the loop covers every column.
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
                    cboPwrH_ShowRange(iLen).Visible = True
                    lblPwrH_ShowRange(iLen).Visible = True
                Else
                    cboPwrH_ShowRange(iLen).Visible = False
                    lblPwrH_ShowRange(iLen).Visible = False
                End If
            Next
            If iIndex = &HDA02 Then
                WriteIni("ShowRange", "Pwr_H_Range_Low_0", CStr(iSelFir0))
            End If
            If iIndex = &HDA03 Then
                WriteIni("ShowRange", "Pwr_H_Range_High_0", CStr(iSelLast0))
            End If

            If iIndex = &HDA0C Then
                WriteIni("ShowRange", "Pwr_H_Range_Low_1", CStr(iSelFir1))
            End If
            If iIndex = &HDA0D Then
                WriteIni("ShowRange", "Pwr_H_Range_High_1", CStr(iSelLast1))
            End If
        ElseIf iIndex = &HDA04 Or iIndex = &HDA05 Or iIndex = &HDA0E Or iIndex = &HDA0F Then
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
                    cboPwrM_ShowRange(iLen).Visible = True
                    lblPwrM_ShowRange(iLen).Visible = True
                Else
                    cboPwrM_ShowRange(iLen).Visible = False
                    lblPwrM_ShowRange(iLen).Visible = False
                End If
            Next
            If iIndex = &HDA04 Then
                WriteIni("ShowRange", "Pwr_M_Range_Low_0", CStr(iSelFir0))
            End If
            If iIndex = &HDA05 Then
                WriteIni("ShowRange", "Pwr_M_Range_High_0", CStr(iSelLast0))
            End If

            If iIndex = &HDA0E Then
                WriteIni("ShowRange", "Pwr_M_Range_Low_1", CStr(iSelFir1))
            End If
            If iIndex = &HDA0F Then
                WriteIni("ShowRange", "Pwr_M_Range_High_1", CStr(iSelLast1))
            End If
        ElseIf iIndex = &HDA06 Or iIndex = &HDA07 Or iIndex = &HDA10 Or iIndex = &HDA11 Then
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
                    cboPwrL_ShowRange(iLen).Visible = True
                    lblPwrL_ShowRange(iLen).Visible = True
                Else
                    cboPwrL_ShowRange(iLen).Visible = False
                    lblPwrL_ShowRange(iLen).Visible = False
                End If
            Next
            If iIndex = &HDA06 Then
                WriteIni("ShowRange", "Pwr_L_Range_Low_0", CStr(iSelFir0))
            End If
            If iIndex = &HDA07 Then
                WriteIni("ShowRange", "Pwr_L_Range_High_0", CStr(iSelLast0))
            End If

            If iIndex = &HDA10 Then
                WriteIni("ShowRange", "Pwr_L_Range_Low_1", CStr(iSelFir1))
            End If
            If iIndex = &HDA11 Then
                WriteIni("ShowRange", "Pwr_L_Range_High_1", CStr(iSelLast1))
            End If
        ElseIf iIndex = &HDA08 Or iIndex = &HDA09 Or iIndex = &HDA12 Or iIndex = &HDA13 Then
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
                    ' A squelch row hides its wide and narrow combos together with their shared
                    ' label.
                    cboWide_ShowRange(iLen).Visible = True
                    cboNarrow_ShowRange(iLen).Visible = True

                    lblSql_ShowRange(iLen).Visible = True
                Else
                    cboWide_ShowRange(iLen).Visible = False
                    cboNarrow_ShowRange(iLen).Visible = False

                    lblSql_ShowRange(iLen).Visible = False
                End If
            Next
            If iIndex = &HDA08 Then
                WriteIni("ShowRange", "Sql_Range_Low_0", CStr(iSelFir0))
            End If
            If iIndex = &HDA09 Then
                WriteIni("ShowRange", "Sql_Range_High_0", CStr(iSelLast0))
            End If

            If iIndex = &HDA12 Then
                WriteIni("ShowRange", "Sql_Range_Low_1", CStr(iSelFir1))
            End If
            If iIndex = &HDA13 Then
                WriteIni("ShowRange", "Sql_Range_High_1", CStr(iSelLast1))
            End If

        End If

        Return True
' On error the function reaches its end and returns the default False.
Err_:
        ShowErr("20240412_095710")
    End Function

    ''' <summary>
    ''' Picks the read path by gstrMcuSort. "01A" and "LYCG003" have their own routines, and every
    ''' other value uses RwComReadFlash with the flags set here. Returns that routine's result, or
    ''' False if anything throws.
    ''' </summary>
    Public Function Adj_ReadAdjParaOp() As Boolean
        On Error GoTo Err_
        Dim bRet As Boolean = False
        If gstrMcuSort = "01A" Then
            bRet = Modu01AUpdate_RdAdjCfg()
        ElseIf gstrMcuSort = "LYCG003" Then
            bRet = ModuJalnovexComOp_AdjRead()
        Else
            gbRd_4816_APP = True
            gbRd_4816_ADJMODE = True
            gbRd_4816_SETMODE = True
            ' All flags are assigned on every call, so nothing carries over from an earlier read
            ' or write. DATTEMP and the POC write are never requested from here.
            gbRd_4816_DATTEMP = False
            gbRd_4816_CHINFO = True
            gbRd_PocCfg = False
            gbWr_PocCfg = False
            ' POC configuration is read only when gbPocAccountShow is set. The group box is made
            ' visible then and is not hidden again here.
            If gbPocAccountShow = True Then
                gbRd_PocCfg = True
                frmGw3650.grbGw3650_6.Visible = True
            End If

            bRet = RwComReadFlash()
        End If
        Return bRet

Err_:
        ShowErr("modAdj4816->Adj_ReadAdjParaOp")
        Return False
    End Function
    Public Function Adj_WriteAdjParaOp() As Boolean
        On Error GoTo Err_
        Dim bRet As Boolean = False
        ' ChannelNoRxFeDefFf runs before every path, including the "01A" and "LYCG003" ones.
        ChannelNoRxFeDefFf()

        If gstrMcuSort = "01A" Then
            bRet = Modu01AUpdate_WrAdjCfg()
        ElseIf gstrMcuSort = "LYCG003" Then
            bRet = ModuJalnovexComOp_AdjWrite()
        Else
            gbWr_4816_APP = True
            ' Adjust-mode data follows chkAdj4816_0, while set-mode data and channel info both
            ' follow chkAdj4816_1. With gbOnlyAdjMode set, InitAdj4816Face checks chkAdj4816_0 and
            ' checks chkAdj4816_1 unless Soft_Cfg/AdjModeNoWrCh is "True".
            gbWr_4816_ADJMODE = frmAdj4816.chkAdj4816_0.Checked
            gbWr_4816_SETMODE = frmAdj4816.chkAdj4816_1.Checked
            gbWr_4816_DATTEMP = False
            gbWr_4816_CHINFO = frmAdj4816.chkAdj4816_1.Checked
            gbRd_PocCfg = False
            gbWr_PocCfg = False
            If gbPocAccountShow = True Then
                gbWr_PocCfg = True
                frmGw3650.grbGw3650_6.Visible = True
            End If

            bRet = RwComWriteFlash()
            ' gbComStatus is updated only on this path.
            gbComStatus = bRet
        End If

        Return bRet

Err_:
        ShowErr("modAdj4816->Adj_WriteAdjParaOp")
        Return False
    End Function
End Module
