' Drives the adjustment screen frmAdj4816. InitAdj4816Face fills its captions from the
' mstrSoftFace text table and removes or retitles tab pages by model. Adj4816FetchConfig copies
' the adjustment area of gbytMcuFlash into combo boxes and check boxes, and clamps out-of-range
' bytes in place as it goes. Adj4816FetchAdBatCmp and Adj4816_4819BatVoltToAdCmpAddChk build
' 54-byte battery tables in arrgbytBatAdParaSort, and Adj4816FetchEncKeySort fills
' arrgbytEncKeySort with fixed 16-byte orders. Online power tuning runs in four steps that share
' gstrOnLineAdjPowerHml, giOnLineAdjPowerFreArr and the busy and failure-count globals:
' Adj_InitOnLinePwrAdj lists the steps, Adj_SwiOnLinePwrAdjItem picks one, Adj_SwiOnLinePwrAdjDat
' changes its value and Adj_OnLinePwrAdjComOp sends it over the serial port. Adj_ShowRange decides
' which of the 67 table rows are visible, and Adj_ReadAdjParaOp and Adj_WriteAdjParaOp choose the
' read or write routine by gstrMcuSort.
Option Strict On
Option Explicit On

Module modAdj4816

    ''' <summary>
    ''' Gate for Adj_OnLinePwrAdjComOp. While it is False, that function still records the value and
    ''' arms its timer, but it builds and sends no frame.
    ''' </summary>
    Public gbPwrOnLineAdjEnable As Boolean
    Public gbMouseLeftPress, gbMouseRightPress, gbMouseMiddlePress As Boolean
    Public gbMouseWheelUpScrolling, gbMouseWheelDownScrolling As Boolean
    ''' <summary>
    ''' First character of the selected step's text: "H", "M" or "L", set by
    ''' Adj_SwiOnLinePwrAdjItem. Adj_SwiOnLinePwrAdjDat uses it to pick the high, middle or low
    ''' table and returns False for any other value. Adj_OnLinePwrAdjComOp turns it into the level
    ''' byte of the frame: 2 for "H", 1 for "M" and 0 for anything else.
    ''' </summary>
    Public gstrOnLineAdjPowerHml As String
    ''' <summary>
    ''' Column 0..66 of the power tables for the selected step. It is the number at the end of the
    ''' step text divided by 10, so a step ending in 130 gives 13. Adj_OnLinePwrAdjComOp also sends
    ''' it, packed as two decimal digits in one byte.
    ''' </summary>
    Public giOnLineAdjPowerFreArr As Integer
    Public giMouseLeftPressCnt, giMouseRightPressCnt As Integer
    ''' <summary>
    ''' Busy flag for the send path of Adj_OnLinePwrAdjComOp. It is set before the port is touched
    ''' and cleared on every exit of that path, the error handler included. A call that finds it set
    ''' skips the whole exchange.
    ''' </summary>
    Public gbOnLineAdjComming As Boolean
    ''' <summary>
    ''' Value most recently passed to Adj_OnLinePwrAdjComOp, stored before any check. After a
    ''' successful exchange the timer is stopped only if this still equals the value that was just
    ''' sent.
    ''' </summary>
    Public giOnLineAdjPwr_LastAdjDat As Integer
    ''' <summary>
    ''' Count of consecutive failed exchanges. A success resets it to 0, and the failure text shows
    ''' it before it is incremented.
    ''' </summary>
    Public giOnLineAdjPwr_ComFailMaxCnt As Integer
    ''' <summary>
    ''' Failure limit. When the count passes 12, which is the 13th failure in a row,
    ''' Adj_OnLinePwrAdjComOp unchecks chkAdj4816_11 and resets the count.
    ''' </summary>
    Public Const ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT = 12

    Public gbAdj4816Enable As Boolean
    ''' <summary>
    ''' Set once the gbNoShow481618Adj branch of InitAdj4816Face has removed its tab pages, so that
    ''' a later call does not remove pages again. After a removal the later pages move down one
    ''' index, so running the removal twice would take out different pages.
    ''' </summary>
    Public gbAdj481618Hide As Boolean
    Public gbytEncKey_1001, gbytEncKey_1002, gbytEncKey_1003, gbytEncKey_1004 As Byte()
    Public gstrSpiDatOpCtl As String

    ''' <summary>
    ''' Length of one battery table. Byte 0 is the check byte and byte 1 the kind and number. Bytes
    ''' 2..53 hold 13 pairs of 16-bit low-byte-first values (13 * 4 = 52). The checksum loops use it
    ''' as their bound and sum entries 1 to 53.
    ''' </summary>
    Public Const ADJ_MODE_01A_BAT_AD_PARA_CNT As Integer = 54
    ''' <summary>
    ''' Base address used by the non-LYCG003 part of Adj4816FetchConfig: address A lives at
    ''' giADJMOMDE_ADDR_START + (A - &amp;H2A00). So &amp;H2A01 maps to offset 1, &amp;H2ACC to
    ''' &amp;HCC and &amp;H2BFF to &amp;H1FF, which is 511.
    ''' </summary>
    Public Const ADJ_2A00_FIR_ADDR As Integer = &H2A00
    ''' <summary>
    ''' Five rows (0..4) of 16 bytes each, all filled by Adj4816FetchEncKeySort.
    ''' </summary>
    Public arrgbytEncKeySort(4, 15) As Byte
    ''' <summary>
    ''' Battery tables, rows 0..32 by 54 bytes. Adj4816FetchAdBatCmp fills only rows &amp;H0 and
    ''' &amp;H10..&amp;H14. The other rows keep what they hold, which is zero for a module array
    ''' that nothing has written.
    ''' </summary>
    Public arrgbytBatAdParaSort(32, ADJ_MODE_01A_BAT_AD_PARA_CNT - 1) As Byte
    ''' <summary>
    ''' Scratch input for Adj4816_4819BatVoltToAdCmpAddChk: 13 rows of (lower, upper) values. A
    ''' value of 65536 in either column is a marker that is stored as 65535 instead of being scaled.
    ''' Each table in Adj4816FetchAdBatCmp rewrites all 26 entries before its call, so no pair
    ''' carries over from the previous table.
    ''' </summary>
    Public arrgiBatAdVolt(12, 1) As Integer

    ''' <summary>
    ''' Sets the captions of frmAdj4816, and of three buttons on frmRadioInfo, from mstrSoftFace,
    ''' then removes or retitles tab pages by gstrMcuSort, gbNoShow481618Adj and
    ''' gbShowRelateParaPage. Returns True, or False after ShowErr if any assignment throws;
    ''' captions set before the failure stay set. In gbOnlyAdjMode it also presets chkAdj4816_0 and
    ''' chkAdj4816_1, which Adj_WriteAdjParaOp later reads to decide what is written.
    ''' </summary>
    Public Function InitAdj4816Face() As Boolean
        On Error GoTo Err_

        ' The same text index is reused wherever the same caption is wanted. For example,
        ' 2869..2871 title both the tcAdj4816_5 pages and the matching labels and group boxes, and
        ' the 637 and 638 pair recurs on each two-label row.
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
        ' Compound captions join two table texts with one space between them. The order of the two
        ' indexes therefore sets the word order on screen, for example 2869 before 2874.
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
        ' Each row caption is a digit, a space and text 465. Each label group follows its own
        ' numbering: the 836..846 group runs 1 to 10 and ends with 0, while the 814..819 and
        ' 825..835 groups start at 0.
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

        ' frmRadioInfo is captioned here as well, so every call to this function also refreshes
        ' those three buttons.
        frmRadioInfo.btnDownloadNewVer.Text = mstrSoftFace(2915)
        frmRadioInfo.btnRadioInfo_4.Text = mstrSoftFace(2916)
        frmRadioInfo.btnRadioInfo_5.Text = mstrSoftFace(2917)

        ' The three branches are exclusive and tested in this order. For LYCG003,
        ' gbNoShow481618Adj is not consulted: tcAdj4816_3 keeps the 2860 and 2861 titles set at
        ' the top, and tcAdj4816_0 is not retitled.
        If gstrMcuSort = "LYCG003" Then
            ' A Top of -32 places the tab control 32 pixels above its container's top edge. No
            ' page is removed in this branch.
            frmAdj4816.tcAdj4816_3.Top = -32
        ElseIf gbNoShow481618Adj Then
            ' The removal below runs only while gbAdj481618Hide is False, and it sets the flag at
            ' the end. Later calls in the same run therefore leave the already-shortened tab
            ' collections alone.
            If gbAdj481618Hide = False Then
                frmAdj4816.tcAdj4816_3.TabPages(0).Text = mstrSoftFace(2705)
                ' Without gbShowRelateParaPage, only page 1 of tcAdj4816_3 is taken off. Page 0
                ' keeps text 2705, and tcAdj4816_0 keeps all its pages and titles.
                If gbShowRelateParaPage = False Then
                    frmAdj4816.tcAdj4816_3.TabPages(1).Parent = Nothing
                Else
                    frmAdj4816.tcAdj4816_3.TabPages(1).Text = mstrSoftFace(2706)
                    frmAdj4816.tcAdj4816_0.TabPages(3).Text = mstrSoftFace(2706)
                    ' tcAdj4816_0 pages are removed from index 2 down to 0, so each index still
                    ' names the page it named before any removal. Only the former page 3 remains,
                    ' retitled with 2706 on the line above the removals.
                    frmAdj4816.tcAdj4816_0.TabPages(2).Parent = Nothing
                    frmAdj4816.tcAdj4816_0.TabPages(1).Parent = Nothing
                    frmAdj4816.tcAdj4816_0.TabPages(0).Parent = Nothing
                End If
                gbAdj481618Hide = True
            End If
        Else
            ' Default path. Both tcAdj4816_3 pages and all four tcAdj4816_0 pages stay in place
            ' and get the 2700/2701 and 2501..2503/1825 texts, and page 0 of tcAdj4816_3 is drawn
            ' in blue.
            frmAdj4816.tcAdj4816_3.TabPages(0).Text = mstrSoftFace(2700)
            frmAdj4816.tcAdj4816_3.TabPages(1).Text = mstrSoftFace(2701)
            frmAdj4816.tcAdj4816_3.TabPages(0).ForeColor = Color.Blue

            frmAdj4816.tcAdj4816_0.TabPages(0).Text = mstrSoftFace(2501)
            frmAdj4816.tcAdj4816_0.TabPages(1).Text = mstrSoftFace(2502)
            frmAdj4816.tcAdj4816_0.TabPages(2).Text = mstrSoftFace(1825)
            frmAdj4816.tcAdj4816_0.TabPages(3).Text = mstrSoftFace(2503)
        End If
        ' tcAdj4816_1 keeps its three pages on every path. Only the title of page 1 depends on the
        ' model test that follows.
        frmAdj4816.tcAdj4816_1.TabPages(0).Text = mstrSoftFace(2504)
        ' Model test: gi_RADIO_MODEL must be &H72 and the upper nibble of gbytRadioIdLow_Cfg must
        ' be 1. For example, &H15 And &HF0 gives &H10 and passes, while &H25 gives &H20 and fails.
        ' The same test picks the lblAdjMode_105..109 captions further down, so the two must
        ' change together for the tab title and its labels to match.
        If gi_RADIO_MODEL = &H72 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = mstrSoftFace(2499)
        Else
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = mstrSoftFace(2505)
        End If
        frmAdj4816.tcAdj4816_1.TabPages(2).Text = mstrSoftFace(2506)
        ' These two boxes get only their captions here. Their checked state is set at the end, and
        ' only in adjust-only mode.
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
        ' Texts 2514/2515 alternate along lblAdjMode_200..209 and 2516/2517 along 210..219, so
        ' each even-numbered label takes the first text of its pair. The same four texts return on
        ' the 300..303 labels and on the wide and narrow auto-set boxes.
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
        ' Rows 400..410 and 500..510 put the digit directly before text 2520, with no space
        ' between them, unlike the "n " rows above.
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
        ' The five auto-set boxes all reuse 2628 and 2629 for their start and end captions. Only
        ' the group title and button text differ, plus 2630 for the three power boxes and
        ' 2514..2517 for the wide and narrow boxes.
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

        ' In adjust-only mode the first box is always checked. The second is cleared only when the
        ' INI value Soft_Cfg/AdjModeNoWrCh reads exactly "True"; any other text checks it. Outside
        ' that mode both boxes keep their previous state.
        If gbOnlyAdjMode Then
            frmAdj4816.chkAdj4816_0.Checked = True
            If ReadIni("Soft_Cfg", "AdjModeNoWrCh") = "True" Then
                frmAdj4816.chkAdj4816_1.Checked = False

            Else
                frmAdj4816.chkAdj4816_1.Checked = True
            End If

        End If

        ' Reached only when every assignment succeeded. Err_ follows directly, so this Return
        ' keeps the success path out of ShowErr.
        Return True
Err_:
        ShowErr("modAdj4816->InitAdj4816Face")
        Return False
    End Function

    '=====================================================================
    'Adj 4816 数据读取显示
    '=====================================================================
    ''' <summary>
    ''' Fills frmAdj4816 from gbytMcuFlash and returns True, or False after the error hint. Bytes
    ''' outside the range of their combo box are set back in gbytMcuFlash before they are shown, so
    ''' loading changes the image as well as the screen. Most offsets are relative to
    ''' giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR; the 2A/2B tables and the +D3..+E8 bytes use
    ''' giADJMOMDE_ADDR_START alone, and a few bytes are read at fixed addresses.
    ''' </summary>
    Public Function Adj4816FetchConfig() As Boolean
        Dim i As Integer
        Dim Index As Integer
        Dim Temp As Integer
        ' These local arrays gather designer controls into index order. Entry i of the high,
        ' middle and low arrays is column i, shown from byte +1+i, +68+i or +135+i of the
        ' adjustment area.
        Dim cboAdj4819_PwrHigh() As ComboBox = {frmAdj4816.cboAdj4819_PwrHigh_0, frmAdj4816.cboAdj4819_PwrHigh_1, frmAdj4816.cboAdj4819_PwrHigh_2, frmAdj4816.cboAdj4819_PwrHigh_3, frmAdj4816.cboAdj4819_PwrHigh_4, _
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
                frmAdj4816.cboAdj4819_PwrHigh_65, frmAdj4816.cboAdj4819_PwrHigh_66} '67
        Dim cboAdj4819_PwrMid() As ComboBox = {frmAdj4816.cboAdj4819_PwrMid_0, frmAdj4816.cboAdj4819_PwrMid_1, frmAdj4816.cboAdj4819_PwrMid_2, frmAdj4816.cboAdj4819_PwrMid_3, frmAdj4816.cboAdj4819_PwrMid_4, _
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
                frmAdj4816.cboAdj4819_PwrMid_65, frmAdj4816.cboAdj4819_PwrMid_66} '67
        Dim cboAdj4819_PwrLow() As ComboBox = {frmAdj4816.cboAdj4819_PwrLow_0, frmAdj4816.cboAdj4819_PwrLow_1, frmAdj4816.cboAdj4819_PwrLow_2, frmAdj4816.cboAdj4819_PwrLow_3, frmAdj4816.cboAdj4819_PwrLow_4, _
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
                frmAdj4816.cboAdj4819_PwrLow_65, frmAdj4816.cboAdj4819_PwrLow_66} '67
        Dim cboAdj4819_AdjWideSql() As ComboBox = {frmAdj4816.cboAdj4819_AdjWideSql_0, frmAdj4816.cboAdj4819_AdjWideSql_1, frmAdj4816.cboAdj4819_AdjWideSql_2, frmAdj4816.cboAdj4819_AdjWideSql_3, frmAdj4816.cboAdj4819_AdjWideSql_4, _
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
                frmAdj4816.cboAdj4819_AdjWideSql_65, frmAdj4816.cboAdj4819_AdjWideSql_66} '67
        Dim cboAdj4819_AdjNarrSql() As ComboBox = {frmAdj4816.cboAdj4819_AdjNarrSql_0, frmAdj4816.cboAdj4819_AdjNarrSql_1, frmAdj4816.cboAdj4819_AdjNarrSql_2, frmAdj4816.cboAdj4819_AdjNarrSql_3, frmAdj4816.cboAdj4819_AdjNarrSql_4, _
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
                frmAdj4816.cboAdj4819_AdjNarrSql_65, frmAdj4816.cboAdj4819_AdjNarrSql_66} '67
        Dim cboAdj4819_RxTune() As ComboBox = {frmAdj4816.cboAdj4819_RxTune_0, frmAdj4816.cboAdj4819_RxTune_1, _
                                             frmAdj4816.cboAdj4819_RxTune_2, frmAdj4816.cboAdj4819_RxTune_3, _
                                             frmAdj4816.cboAdj4819_RxTune_4, frmAdj4816.cboAdj4819_RxTune_5, _
                                             frmAdj4816.cboAdj4819_RxTune_6, frmAdj4816.cboAdj4819_RxTune_7, _
                                             frmAdj4816.cboAdj4819_RxTune_8, frmAdj4816.cboAdj4819_RxTune_9, _
                                             frmAdj4816.cboAdj4819_RxTune_10, frmAdj4816.cboAdj4819_RxTune_11, _
                                             frmAdj4816.cboAdj4819_RxTune_12, frmAdj4816.cboAdj4819_RxTune_13, _
                                             frmAdj4816.cboAdj4819_RxTune_14, frmAdj4816.cboAdj4819_RxTune_15, _
                                             frmAdj4816.cboAdj4819_RxTune_16, frmAdj4816.cboAdj4819_RxTune_17, _
                                             frmAdj4816.cboAdj4819_RxTune_18, frmAdj4816.cboAdj4819_RxTune_19, _
                                             frmAdj4816.cboAdj4819_RxTune_20, frmAdj4816.cboAdj4819_RxTune_21, _
                                             frmAdj4816.cboAdj4819_RxTune_22, frmAdj4816.cboAdj4819_RxTune_23, _
                                             frmAdj4816.cboAdj4819_RxTune_24, frmAdj4816.cboAdj4819_RxTune_25, _
                                             frmAdj4816.cboAdj4819_RxTune_26, frmAdj4816.cboAdj4819_RxTune_27, _
                                             frmAdj4816.cboAdj4819_RxTune_28, frmAdj4816.cboAdj4819_RxTune_29, _
                                             frmAdj4816.cboAdj4819_RxTune_30, frmAdj4816.cboAdj4819_RxTune_31, _
                                             frmAdj4816.cboAdj4819_RxTune_32, frmAdj4816.cboAdj4819_RxTune_33, _
                                             frmAdj4816.cboAdj4819_RxTune_34, frmAdj4816.cboAdj4819_RxTune_35, _
                                             frmAdj4816.cboAdj4819_RxTune_36, frmAdj4816.cboAdj4819_RxTune_37, _
                                             frmAdj4816.cboAdj4819_RxTune_38, frmAdj4816.cboAdj4819_RxTune_39, _
                                             frmAdj4816.cboAdj4819_RxTune_40, frmAdj4816.cboAdj4819_RxTune_41, _
                                             frmAdj4816.cboAdj4819_RxTune_42, frmAdj4816.cboAdj4819_RxTune_43, _
                                             frmAdj4816.cboAdj4819_RxTune_44, frmAdj4816.cboAdj4819_RxTune_45, _
                                             frmAdj4816.cboAdj4819_RxTune_46, frmAdj4816.cboAdj4819_RxTune_47, _
                                             frmAdj4816.cboAdj4819_RxTune_48, frmAdj4816.cboAdj4819_RxTune_49, _
                                             frmAdj4816.cboAdj4819_RxTune_50, frmAdj4816.cboAdj4819_RxTune_51, _
                                             frmAdj4816.cboAdj4819_RxTune_52, frmAdj4816.cboAdj4819_RxTune_53, _
                                             frmAdj4816.cboAdj4819_RxTune_54, frmAdj4816.cboAdj4819_RxTune_55, _
                                             frmAdj4816.cboAdj4819_RxTune_56, frmAdj4816.cboAdj4819_RxTune_57, _
                                             frmAdj4816.cboAdj4819_RxTune_58, frmAdj4816.cboAdj4819_RxTune_59, _
                                             frmAdj4816.cboAdj4819_RxTune_60} '61
        ' Eleven VOX combos, shown from bytes +358..+368.
        Dim cboAdj4819_AdjVoxMax() As ComboBox = {frmAdj4816.cboAdj4819_AdjVox_0, frmAdj4816.cboAdj4819_AdjVox_1, _
                                              frmAdj4816.cboAdj4819_AdjVox_2, frmAdj4816.cboAdj4819_AdjVox_3, _
                                              frmAdj4816.cboAdj4819_AdjVox_4, frmAdj4816.cboAdj4819_AdjVox_5, _
                                              frmAdj4816.cboAdj4819_AdjVox_6, frmAdj4816.cboAdj4819_AdjVox_7, _
                                              frmAdj4816.cboAdj4819_AdjVox_8, frmAdj4816.cboAdj4819_AdjVox_9, _
                                              frmAdj4816.cboAdj4819_AdjVox_10} '11
        ' Ten combos, shown from bytes +486..+495.
        Dim cboAdj4819_BkLigBright() As ComboBox = {frmAdj4816.cboAdj4819_BkLigBright_0, frmAdj4816.cboAdj4819_BkLigBright_1, _
                                                           frmAdj4816.cboAdj4819_BkLigBright_2, frmAdj4816.cboAdj4819_BkLigBright_3, _
                                                           frmAdj4816.cboAdj4819_BkLigBright_4, frmAdj4816.cboAdj4819_BkLigBright_5, _
                                                           frmAdj4816.cboAdj4819_BkLigBright_6, frmAdj4816.cboAdj4819_BkLigBright_7, _
                                                           frmAdj4816.cboAdj4819_BkLigBright_8, frmAdj4816.cboAdj4819_BkLigBright_9} '10
        ' Eleven combos, shown from bytes +385..+395.
        Dim cboAdj4819_VolLevel() As ComboBox = {frmAdj4816.cboAdj4819_VolLevel0_4819, frmAdj4816.cboAdj4819_VolLevel1_4819, _
                                                    frmAdj4816.cboAdj4819_VolLevel2_4819, frmAdj4816.cboAdj4819_VolLevel3_4819, _
                                                    frmAdj4816.cboAdj4819_VolLevel4_4819, frmAdj4816.cboAdj4819_VolLevel5_4819, _
                                                    frmAdj4816.cboAdj4819_VolLevel6_4819, frmAdj4816.cboAdj4819_VolLevel7_4819, _
                                                    frmAdj4816.cboAdj4819_VolLevel8_4819, frmAdj4816.cboAdj4819_VolLevel9_4819, _
                                                    frmAdj4816.cboAdj4819_VolLevel10_4819} '11
        ' Eleven wide threshold combos for bytes +336..+346. The narrow array below covers the
        ' next eleven bytes, +347..+357.
        Dim cboAdj4819_WideSql() As ComboBox = {frmAdj4816.cboAdj4819_WideSql_0, frmAdj4816.cboAdj4819_WideSql_1, _
                                                       frmAdj4816.cboAdj4819_WideSql_2, frmAdj4816.cboAdj4819_WideSql_3, _
                                                       frmAdj4816.cboAdj4819_WideSql_4, frmAdj4816.cboAdj4819_WideSql_5, _
                                                       frmAdj4816.cboAdj4819_WideSql_6, frmAdj4816.cboAdj4819_WideSql_7, _
                                                       frmAdj4816.cboAdj4819_WideSql_8, frmAdj4816.cboAdj4819_WideSql_9, _
                                                       frmAdj4816.cboAdj4819_WideSql_10} '11
        Dim cboAdj4819_NarrSql() As ComboBox = {frmAdj4816.cboAdj4819_NarrSql_0, frmAdj4816.cboAdj4819_NarrSql_1, _
                                                   frmAdj4816.cboAdj4819_NarrSql_2, frmAdj4816.cboAdj4819_NarrSql_3, _
                                                   frmAdj4816.cboAdj4819_NarrSql_4, frmAdj4816.cboAdj4819_NarrSql_5, _
                                                   frmAdj4816.cboAdj4819_NarrSql_6, frmAdj4816.cboAdj4819_NarrSql_7, _
                                                   frmAdj4816.cboAdj4819_NarrSql_8, frmAdj4816.cboAdj4819_NarrSql_9, _
                                                   frmAdj4816.cboAdj4819_NarrSql_10} '11
        Dim cboAdj4819_AdjThresSql() As ComboBox = {frmAdj4816.cboAdj4819_AdjThresSql_0, frmAdj4816.cboAdj4819_AdjThresSql_1, _
                                              frmAdj4816.cboAdj4819_AdjThresSql_2, frmAdj4816.cboAdj4819_AdjThresSql_3, _
                                              frmAdj4816.cboAdj4819_AdjThresSql_4, frmAdj4816.cboAdj4819_AdjThresSql_5} '6
        ' Three combos for bytes +382..+384, sitting between the VOX and volume blocks.
        Dim cboAdj4819_DeNoiseAdj() As ComboBox = {frmAdj4816.cboAdj4819_MicSens_DeNoise, frmAdj4816.cboAdj4819_RxVol_Wide_Dac12_DeNoise, _
                                                     frmAdj4816.cboAdj4819_RxVol_Narrow_Dac12_DeNoise} '3
        ' Entry i shows byte +396 + i, so EndToneDev at entry 17 reads +413, just before the
        ' channel count byte at +414.
        Dim cboAdj4819Adj() As ComboBox = {frmAdj4816.cboAdj4819_MicSens, frmAdj4816.cboAdj4819_ModuSens_Coarse, _
                                           frmAdj4816.cboAdj4819_ModuSens_Fine, frmAdj4816.cboAdj4819_DcsDev, _
                                           frmAdj4816.cboAdj4819_CtcssDev, frmAdj4816.cboAdj4819_RxVol_Wide_Gain1, _
                                           frmAdj4816.cboAdj4819_RxVol_Wide_Gain2, frmAdj4816.cboAdj4819_RxVol_Wide_Dac12, _
                                           frmAdj4816.cboAdj4819_Wide_Compand, frmAdj4816.cboAdj4819_RxVol_Narrow_Gain1, _
                                           frmAdj4816.cboAdj4819_RxVol_Narrow_Gain2, frmAdj4816.cboAdj4819_RxVol_Narrow_Dac12, _
                                           frmAdj4816.cboAdj4819_Narr_Compand, frmAdj4816.cboAdj4819_TxResp_300Hz, _
                                           frmAdj4816.cboAdj4819_TxResp_3000Hz, frmAdj4816.cboAdj4819_RxResp_300Hz, _
                                           frmAdj4816.cboAdj4819_RxResp_3000Hz, frmAdj4816.cboAdj4819_EndToneDev} '18
        ' 204 controls, one for each address &H2A01..&H2ACC. VB names are case-insensitive, so
        ' cboAdj4816_2Acc at the end is the same control as cboAdj4816_2ACC.
        Dim cboAdj4816_2AXX() As ComboBox = {frmAdj4816.cboAdj4816_2A01, frmAdj4816.cboAdj4816_2A02, _
                                              frmAdj4816.cboAdj4816_2A03, frmAdj4816.cboAdj4816_2A04, _
                                              frmAdj4816.cboAdj4816_2A05, frmAdj4816.cboAdj4816_2A06, _
                                              frmAdj4816.cboAdj4816_2A07, frmAdj4816.cboAdj4816_2A08, _
                                              frmAdj4816.cboAdj4816_2A09, frmAdj4816.cboAdj4816_2A0A, _
                                              frmAdj4816.cboAdj4816_2A0B, frmAdj4816.cboAdj4816_2A0C, _
                                              frmAdj4816.cboAdj4816_2A0D, frmAdj4816.cboAdj4816_2A0E, _
                                              frmAdj4816.cboAdj4816_2A0F, frmAdj4816.cboAdj4816_2A10, _
                                              frmAdj4816.cboAdj4816_2A11, frmAdj4816.cboAdj4816_2A12, _
                                              frmAdj4816.cboAdj4816_2A13, frmAdj4816.cboAdj4816_2A14, _
                                              frmAdj4816.cboAdj4816_2A15, frmAdj4816.cboAdj4816_2A16, _
                                              frmAdj4816.cboAdj4816_2A17, frmAdj4816.cboAdj4816_2A18, _
                                              frmAdj4816.cboAdj4816_2A19, frmAdj4816.cboAdj4816_2A1A, _
                                              frmAdj4816.cboAdj4816_2A1B, frmAdj4816.cboAdj4816_2A1C, _
                                              frmAdj4816.cboAdj4816_2A1D, frmAdj4816.cboAdj4816_2A1E, _
                                              frmAdj4816.cboAdj4816_2A1F, frmAdj4816.cboAdj4816_2A20, _
                                              frmAdj4816.cboAdj4816_2A21, frmAdj4816.cboAdj4816_2A22, _
                                              frmAdj4816.cboAdj4816_2A23, frmAdj4816.cboAdj4816_2A24, _
                                              frmAdj4816.cboAdj4816_2A25, frmAdj4816.cboAdj4816_2A26, _
                                              frmAdj4816.cboAdj4816_2A27, frmAdj4816.cboAdj4816_2A28, _
                                              frmAdj4816.cboAdj4816_2A29, frmAdj4816.cboAdj4816_2A2A, _
                                              frmAdj4816.cboAdj4816_2A2B, frmAdj4816.cboAdj4816_2A2C, _
                                              frmAdj4816.cboAdj4816_2A2D, frmAdj4816.cboAdj4816_2A2E, _
                                              frmAdj4816.cboAdj4816_2A2F, frmAdj4816.cboAdj4816_2A30, _
                                              frmAdj4816.cboAdj4816_2A31, frmAdj4816.cboAdj4816_2A32, _
                                              frmAdj4816.cboAdj4816_2A33, frmAdj4816.cboAdj4816_2A34, _
                                              frmAdj4816.cboAdj4816_2A35, frmAdj4816.cboAdj4816_2A36, _
                                              frmAdj4816.cboAdj4816_2A37, frmAdj4816.cboAdj4816_2A38, _
                                              frmAdj4816.cboAdj4816_2A39, frmAdj4816.cboAdj4816_2A3A, _
                                              frmAdj4816.cboAdj4816_2A3B, frmAdj4816.cboAdj4816_2A3C, _
                                              frmAdj4816.cboAdj4816_2A3D, frmAdj4816.cboAdj4816_2A3E, _
                                              frmAdj4816.cboAdj4816_2A3F, frmAdj4816.cboAdj4816_2A40, _
                                              frmAdj4816.cboAdj4816_2A41, frmAdj4816.cboAdj4816_2A42, _
                                              frmAdj4816.cboAdj4816_2A43, frmAdj4816.cboAdj4816_2A44, _
                                              frmAdj4816.cboAdj4816_2A45, frmAdj4816.cboAdj4816_2A46, _
                                              frmAdj4816.cboAdj4816_2A47, frmAdj4816.cboAdj4816_2A48, _
                                              frmAdj4816.cboAdj4816_2A49, frmAdj4816.cboAdj4816_2A4A, _
                                              frmAdj4816.cboAdj4816_2A4B, frmAdj4816.cboAdj4816_2A4C, _
                                              frmAdj4816.cboAdj4816_2A4D, frmAdj4816.cboAdj4816_2A4E, _
                                              frmAdj4816.cboAdj4816_2A4F, frmAdj4816.cboAdj4816_2A50, _
                                              frmAdj4816.cboAdj4816_2A51, frmAdj4816.cboAdj4816_2A52, _
                                              frmAdj4816.cboAdj4816_2A53, frmAdj4816.cboAdj4816_2A54, _
                                              frmAdj4816.cboAdj4816_2A55, frmAdj4816.cboAdj4816_2A56, _
                                              frmAdj4816.cboAdj4816_2A57, frmAdj4816.cboAdj4816_2A58, _
                                              frmAdj4816.cboAdj4816_2A59, frmAdj4816.cboAdj4816_2A5A, _
                                              frmAdj4816.cboAdj4816_2A5B, frmAdj4816.cboAdj4816_2A5C, _
                                              frmAdj4816.cboAdj4816_2A5D, frmAdj4816.cboAdj4816_2A5E, _
                                              frmAdj4816.cboAdj4816_2A5F, frmAdj4816.cboAdj4816_2A60, _
                                              frmAdj4816.cboAdj4816_2A61, frmAdj4816.cboAdj4816_2A62, _
                                              frmAdj4816.cboAdj4816_2A63, frmAdj4816.cboAdj4816_2A64, _
                                              frmAdj4816.cboAdj4816_2A65, frmAdj4816.cboAdj4816_2A66, _
                                              frmAdj4816.cboAdj4816_2A67, frmAdj4816.cboAdj4816_2A68, _
                                              frmAdj4816.cboAdj4816_2A69, frmAdj4816.cboAdj4816_2A6A, _
                                              frmAdj4816.cboAdj4816_2A6B, frmAdj4816.cboAdj4816_2A6C, _
                                              frmAdj4816.cboAdj4816_2A6D, frmAdj4816.cboAdj4816_2A6E, _
                                              frmAdj4816.cboAdj4816_2A6F, frmAdj4816.cboAdj4816_2A70, _
                                              frmAdj4816.cboAdj4816_2A71, frmAdj4816.cboAdj4816_2A72, _
                                              frmAdj4816.cboAdj4816_2A73, frmAdj4816.cboAdj4816_2A74, _
                                              frmAdj4816.cboAdj4816_2A75, frmAdj4816.cboAdj4816_2A76, _
                                              frmAdj4816.cboAdj4816_2A77, frmAdj4816.cboAdj4816_2A78, _
                                              frmAdj4816.cboAdj4816_2A79, frmAdj4816.cboAdj4816_2A7A, _
                                              frmAdj4816.cboAdj4816_2A7B, frmAdj4816.cboAdj4816_2A7C, _
                                              frmAdj4816.cboAdj4816_2A7D, frmAdj4816.cboAdj4816_2A7E, _
                                              frmAdj4816.cboAdj4816_2A7F, frmAdj4816.cboAdj4816_2A80, _
                                              frmAdj4816.cboAdj4816_2A81, frmAdj4816.cboAdj4816_2A82, _
                                              frmAdj4816.cboAdj4816_2A83, frmAdj4816.cboAdj4816_2A84, _
                                              frmAdj4816.cboAdj4816_2A85, frmAdj4816.cboAdj4816_2A86, _
                                              frmAdj4816.cboAdj4816_2A87, frmAdj4816.cboAdj4816_2A88, _
                                              frmAdj4816.cboAdj4816_2A89, frmAdj4816.cboAdj4816_2A8A, _
                                              frmAdj4816.cboAdj4816_2A8B, frmAdj4816.cboAdj4816_2A8C, _
                                              frmAdj4816.cboAdj4816_2A8D, frmAdj4816.cboAdj4816_2A8E, _
                                              frmAdj4816.cboAdj4816_2A8F, frmAdj4816.cboAdj4816_2A90, _
                                              frmAdj4816.cboAdj4816_2A91, frmAdj4816.cboAdj4816_2A92, _
                                              frmAdj4816.cboAdj4816_2A93, frmAdj4816.cboAdj4816_2A94, _
                                              frmAdj4816.cboAdj4816_2A95, frmAdj4816.cboAdj4816_2A96, _
                                              frmAdj4816.cboAdj4816_2A97, frmAdj4816.cboAdj4816_2A98, _
                                              frmAdj4816.cboAdj4816_2A99, frmAdj4816.cboAdj4816_2A9A, _
                                              frmAdj4816.cboAdj4816_2A9B, frmAdj4816.cboAdj4816_2A9C, _
                                              frmAdj4816.cboAdj4816_2A9D, frmAdj4816.cboAdj4816_2A9E, _
                                              frmAdj4816.cboAdj4816_2A9F, frmAdj4816.cboAdj4816_2AA0, _
                                              frmAdj4816.cboAdj4816_2AA1, frmAdj4816.cboAdj4816_2AA2, _
                                              frmAdj4816.cboAdj4816_2AA3, frmAdj4816.cboAdj4816_2AA4, _
                                              frmAdj4816.cboAdj4816_2AA5, frmAdj4816.cboAdj4816_2AA6, _
                                              frmAdj4816.cboAdj4816_2AA7, frmAdj4816.cboAdj4816_2AA8, _
                                              frmAdj4816.cboAdj4816_2AA9, frmAdj4816.cboAdj4816_2AAA, _
                                              frmAdj4816.cboAdj4816_2AAB, frmAdj4816.cboAdj4816_2AAC, _
                                              frmAdj4816.cboAdj4816_2AAD, frmAdj4816.cboAdj4816_2AAE, _
                                              frmAdj4816.cboAdj4816_2AAF, frmAdj4816.cboAdj4816_2AB0, _
                                              frmAdj4816.cboAdj4816_2AB1, frmAdj4816.cboAdj4816_2AB2, _
                                              frmAdj4816.cboAdj4816_2AB3, frmAdj4816.cboAdj4816_2AB4, _
                                              frmAdj4816.cboAdj4816_2AB5, frmAdj4816.cboAdj4816_2AB6, _
                                              frmAdj4816.cboAdj4816_2AB7, frmAdj4816.cboAdj4816_2AB8, _
                                              frmAdj4816.cboAdj4816_2AB9, frmAdj4816.cboAdj4816_2ABA, _
                                              frmAdj4816.cboAdj4816_2ABB, frmAdj4816.cboAdj4816_2ABC, _
                                              frmAdj4816.cboAdj4816_2ABD, frmAdj4816.cboAdj4816_2ABE, _
                                              frmAdj4816.cboAdj4816_2ABF, frmAdj4816.cboAdj4816_2AC0, _
                                              frmAdj4816.cboAdj4816_2AC1, frmAdj4816.cboAdj4816_2AC2, _
                                              frmAdj4816.cboAdj4816_2AC3, frmAdj4816.cboAdj4816_2AC4, _
                                              frmAdj4816.cboAdj4816_2AC5, frmAdj4816.cboAdj4816_2AC6, _
                                              frmAdj4816.cboAdj4816_2AC7, frmAdj4816.cboAdj4816_2AC8, _
                                              frmAdj4816.cboAdj4816_2AC9, frmAdj4816.cboAdj4816_2ACA, _
                                              frmAdj4816.cboAdj4816_2ACB, frmAdj4816.cboAdj4816_2Acc} '204
        ' These controls cover offsets &H101..&H133 from giADJMOMDE_ADDR_START, because &H2B01 -
        ' &H2A00 is &H101.
        Dim cboAdj4816_2BXX() As ComboBox = {frmAdj4816.cboAdj4816_2B01, frmAdj4816.cboAdj4816_2B02, _
                                              frmAdj4816.cboAdj4816_2B03, frmAdj4816.cboAdj4816_2B04, _
                                              frmAdj4816.cboAdj4816_2B05, frmAdj4816.cboAdj4816_2B06, _
                                              frmAdj4816.cboAdj4816_2B07, frmAdj4816.cboAdj4816_2B08, _
                                              frmAdj4816.cboAdj4816_2B09, frmAdj4816.cboAdj4816_2B0A, _
                                              frmAdj4816.cboAdj4816_2B0B, frmAdj4816.cboAdj4816_2B0C, _
                                              frmAdj4816.cboAdj4816_2B0D, frmAdj4816.cboAdj4816_2B0E, _
                                              frmAdj4816.cboAdj4816_2B0F, frmAdj4816.cboAdj4816_2B10, _
                                              frmAdj4816.cboAdj4816_2B11, frmAdj4816.cboAdj4816_2B12, _
                                              frmAdj4816.cboAdj4816_2B13, frmAdj4816.cboAdj4816_2B14, _
                                              frmAdj4816.cboAdj4816_2B15, frmAdj4816.cboAdj4816_2B16, _
                                              frmAdj4816.cboAdj4816_2B17, frmAdj4816.cboAdj4816_2B18, _
                                              frmAdj4816.cboAdj4816_2B19, frmAdj4816.cboAdj4816_2B1A, _
                                              frmAdj4816.cboAdj4816_2B1B, frmAdj4816.cboAdj4816_2B1C, _
                                              frmAdj4816.cboAdj4816_2B1D, frmAdj4816.cboAdj4816_2B1E, _
                                              frmAdj4816.cboAdj4816_2B1F, frmAdj4816.cboAdj4816_2B20, _
                                              frmAdj4816.cboAdj4816_2B21, frmAdj4816.cboAdj4816_2B22, _
                                              frmAdj4816.cboAdj4816_2B23, frmAdj4816.cboAdj4816_2B24, _
                                              frmAdj4816.cboAdj4816_2B25, frmAdj4816.cboAdj4816_2B26, _
                                              frmAdj4816.cboAdj4816_2B27, frmAdj4816.cboAdj4816_2B28, _
                                              frmAdj4816.cboAdj4816_2B29, frmAdj4816.cboAdj4816_2B2A, _
                                              frmAdj4816.cboAdj4816_2B2B, frmAdj4816.cboAdj4816_2B2C, _
                                              frmAdj4816.cboAdj4816_2B2D, frmAdj4816.cboAdj4816_2B2E, _
                                              frmAdj4816.cboAdj4816_2B2F, frmAdj4816.cboAdj4816_2B30, _
                                              frmAdj4816.cboAdj4816_2B31, frmAdj4816.cboAdj4816_2B32, _
                                              frmAdj4816.cboAdj4816_2B33} '51
        ' The array names do not follow the controls inside them. This one holds the 2B67..2BCC
        ' controls, and cboAdj4816_2D0_2D10 holds 2AEA..2AF4. The loop ranges further down are
        ' what tie each array to its addresses.
        Dim cboAdj4816_2CXX() As ComboBox = {frmAdj4816.cboAdj4816_2B67, frmAdj4816.cboAdj4816_2B68, _
                                              frmAdj4816.cboAdj4816_2B69, frmAdj4816.cboAdj4816_2B6A, _
                                              frmAdj4816.cboAdj4816_2B6B, frmAdj4816.cboAdj4816_2B6C, _
                                              frmAdj4816.cboAdj4816_2B6D, frmAdj4816.cboAdj4816_2B6E, _
                                              frmAdj4816.cboAdj4816_2B6F, frmAdj4816.cboAdj4816_2B70, _
                                              frmAdj4816.cboAdj4816_2B71, frmAdj4816.cboAdj4816_2B72, _
                                              frmAdj4816.cboAdj4816_2B73, frmAdj4816.cboAdj4816_2B74, _
                                              frmAdj4816.cboAdj4816_2B75, frmAdj4816.cboAdj4816_2B76, _
                                              frmAdj4816.cboAdj4816_2B77, frmAdj4816.cboAdj4816_2B78, _
                                              frmAdj4816.cboAdj4816_2B79, frmAdj4816.cboAdj4816_2B7A, _
                                              frmAdj4816.cboAdj4816_2B7B, frmAdj4816.cboAdj4816_2B7C, _
                                              frmAdj4816.cboAdj4816_2B7D, frmAdj4816.cboAdj4816_2B7E, _
                                              frmAdj4816.cboAdj4816_2B7F, frmAdj4816.cboAdj4816_2B80, _
                                              frmAdj4816.cboAdj4816_2B81, frmAdj4816.cboAdj4816_2B82, _
                                              frmAdj4816.cboAdj4816_2B83, frmAdj4816.cboAdj4816_2B84, _
                                              frmAdj4816.cboAdj4816_2B85, frmAdj4816.cboAdj4816_2B86, _
                                              frmAdj4816.cboAdj4816_2B87, frmAdj4816.cboAdj4816_2B88, _
                                              frmAdj4816.cboAdj4816_2B89, frmAdj4816.cboAdj4816_2B8A, _
                                              frmAdj4816.cboAdj4816_2B8B, frmAdj4816.cboAdj4816_2B8C, _
                                              frmAdj4816.cboAdj4816_2B8D, frmAdj4816.cboAdj4816_2B8E, _
                                              frmAdj4816.cboAdj4816_2B8F, frmAdj4816.cboAdj4816_2B90, _
                                              frmAdj4816.cboAdj4816_2B91, frmAdj4816.cboAdj4816_2B92, _
                                              frmAdj4816.cboAdj4816_2B93, frmAdj4816.cboAdj4816_2B94, _
                                              frmAdj4816.cboAdj4816_2B95, frmAdj4816.cboAdj4816_2B96, _
                                              frmAdj4816.cboAdj4816_2B97, frmAdj4816.cboAdj4816_2B98, _
                                              frmAdj4816.cboAdj4816_2B99, frmAdj4816.cboAdj4816_2B9A, _
                                              frmAdj4816.cboAdj4816_2B9B, frmAdj4816.cboAdj4816_2B9C, _
                                              frmAdj4816.cboAdj4816_2B9D, frmAdj4816.cboAdj4816_2B9E, _
                                              frmAdj4816.cboAdj4816_2B9F, frmAdj4816.cboAdj4816_2BA0, _
                                              frmAdj4816.cboAdj4816_2BA1, frmAdj4816.cboAdj4816_2BA2, _
                                              frmAdj4816.cboAdj4816_2BA3, frmAdj4816.cboAdj4816_2BA4, _
                                              frmAdj4816.cboAdj4816_2BA5, frmAdj4816.cboAdj4816_2BA6, _
                                              frmAdj4816.cboAdj4816_2BA7, frmAdj4816.cboAdj4816_2BA8, _
                                              frmAdj4816.cboAdj4816_2BA9, frmAdj4816.cboAdj4816_2BAA, _
                                              frmAdj4816.cboAdj4816_2BAB, frmAdj4816.cboAdj4816_2BAC, _
                                              frmAdj4816.cboAdj4816_2BAD, frmAdj4816.cboAdj4816_2BAE, _
                                              frmAdj4816.cboAdj4816_2BAF, frmAdj4816.cboAdj4816_2BB0, _
                                              frmAdj4816.cboAdj4816_2BB1, frmAdj4816.cboAdj4816_2BB2, _
                                              frmAdj4816.cboAdj4816_2BB3, frmAdj4816.cboAdj4816_2BB4, _
                                              frmAdj4816.cboAdj4816_2BB5, frmAdj4816.cboAdj4816_2BB6, _
                                              frmAdj4816.cboAdj4816_2BB7, frmAdj4816.cboAdj4816_2BB8, _
                                              frmAdj4816.cboAdj4816_2BB9, frmAdj4816.cboAdj4816_2BBA, _
                                              frmAdj4816.cboAdj4816_2BBB, frmAdj4816.cboAdj4816_2BBC, _
                                              frmAdj4816.cboAdj4816_2BBD, frmAdj4816.cboAdj4816_2BBE, _
                                              frmAdj4816.cboAdj4816_2BBF, frmAdj4816.cboAdj4816_2BC0, _
                                              frmAdj4816.cboAdj4816_2BC1, frmAdj4816.cboAdj4816_2BC2, _
                                              frmAdj4816.cboAdj4816_2BC3, frmAdj4816.cboAdj4816_2BC4, _
                                              frmAdj4816.cboAdj4816_2BC5, frmAdj4816.cboAdj4816_2BC6, _
                                              frmAdj4816.cboAdj4816_2BC7, frmAdj4816.cboAdj4816_2BC8, _
                                              frmAdj4816.cboAdj4816_2BC9, frmAdj4816.cboAdj4816_2BCA, _
                                              frmAdj4816.cboAdj4816_2BCB, frmAdj4816.cboAdj4816_2BCC} '102
        ' Addresses &H2AEA..&H2AF4, offsets &HEA..&HF4. The next array continues at &H2AF5, so the
        ' two together cover &HEA..&HFF.
        Dim cboAdj4816_2D0_2D10() As ComboBox = {frmAdj4816.cboAdj4816_2AEA, frmAdj4816.cboAdj4816_2AEB, _
                                                  frmAdj4816.cboAdj4816_2AEC, frmAdj4816.cboAdj4816_2AED, _
                                                  frmAdj4816.cboAdj4816_2AEE, frmAdj4816.cboAdj4816_2AEF, _
                                                  frmAdj4816.cboAdj4816_2AF0, frmAdj4816.cboAdj4816_2AF1, _
                                                  frmAdj4816.cboAdj4816_2AF2, frmAdj4816.cboAdj4816_2AF3, _
                                                  frmAdj4816.cboAdj4816_2AF4} '11
        Dim cboAdj4816_2NXX() As ComboBox = {frmAdj4816.cboAdj4816_2AF5, frmAdj4816.cboAdj4816_2AF6, _
                                               frmAdj4816.cboAdj4816_2AF7, frmAdj4816.cboAdj4816_2AF8, _
                                               frmAdj4816.cboAdj4816_2AF9, frmAdj4816.cboAdj4816_2AFA, _
                                               frmAdj4816.cboAdj4816_2AFB, frmAdj4816.cboAdj4816_2AFC, _
                                               frmAdj4816.cboAdj4816_2AFD, frmAdj4816.cboAdj4816_2AFE, _
                                               frmAdj4816.cboAdj4816_2AFF} '11
        ' Addresses &H2BEA..&H2BF4, offsets &H1EA..&H1F4. The &H2BF5 array below completes the run
        ' to &H1FF, 256 bytes above the &H2AEA..&H2AFF pair.
        Dim cboAdj4816_2FXX() As ComboBox = {frmAdj4816.cboAdj4816_2BEA, frmAdj4816.cboAdj4816_2BEB, _
                                               frmAdj4816.cboAdj4816_2BEC, frmAdj4816.cboAdj4816_2BED, _
                                               frmAdj4816.cboAdj4816_2BEE, frmAdj4816.cboAdj4816_2BEF, _
                                               frmAdj4816.cboAdj4816_2BF0, frmAdj4816.cboAdj4816_2BF1, _
                                               frmAdj4816.cboAdj4816_2BF2, frmAdj4816.cboAdj4816_2BF3, _
                                               frmAdj4816.cboAdj4816_2BF4} '11
        Dim cboAdj4816_2GXX() As ComboBox = {frmAdj4816.cboAdj4816_2BF5, frmAdj4816.cboAdj4816_2BF6, _
                                               frmAdj4816.cboAdj4816_2BF7, frmAdj4816.cboAdj4816_2BF8, _
                                               frmAdj4816.cboAdj4816_2BF9, frmAdj4816.cboAdj4816_2BFA, _
                                               frmAdj4816.cboAdj4816_2BFB, frmAdj4816.cboAdj4816_2BFC, _
                                               frmAdj4816.cboAdj4816_2BFD, frmAdj4816.cboAdj4816_2BFE, _
                                               frmAdj4816.cboAdj4816_2BFF} '11

        ' Any exception from here on jumps to ErrorHandler. That includes an
        ' ArgumentOutOfRangeException when a byte is used as a SelectedIndex at or above the
        ' combo's item count. Every field after the failing one is then left as it was, while
        ' bytes already clamped stay changed in gbytMcuFlash.
        On Error GoTo ErrorHandler

        '** 数据初始化
        ProgramOptMask_Inc()

        '** 工作电流
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 1
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_PwrHigh(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_PwrHigh(i).Items.Count - 1)
            End If

            '2014.10.18

            cboAdj4819_PwrHigh(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next
        '** 工作电流
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 68
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_PwrMid(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_PwrMid(i).Items.Count - 1)
            End If
            ' Middle-power table, 67 bytes at +68..+134, between the high table at +1..+67 and the
            ' low table at +135..+201. A byte above the last item becomes the last item and is
            ' written back.
            cboAdj4819_PwrMid(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next
        '** 工作电流
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 135
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_PwrLow(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_PwrLow(i).Items.Count - 1)
            End If
            ' The three power loops have no empty-combo guard. With no items, Count - 1 is -1,
            ' every byte passes the test and CByte(-1) throws an OverflowException, so control
            ' goes to ErrorHandler with the earlier tables already loaded. The squelch, VOX,
            ' backlight and volume loops that follow behave the same way.
            cboAdj4819_PwrLow(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '** 软件校准--接收频率
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 415
        '1~61
        For i = 0 To 60
            '2013.12.19-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_RxTune(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = &H80
            End If
            ' An out-of-range receive-tune byte is reset to the fixed value &H80, not to the
            ' last item as in the other tables. The 61 bytes sit at +415..+475, just after
            ' the channel count at +414.
            cboAdj4819_RxTune(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        ' Wide squelch table: 67 bytes at +202..+268, directly after the low power table, clamped
        ' to the last item and written back like the power tables.
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 202
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_AdjWideSql(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_AdjWideSql(i).Items.Count - 1)
            End If
            ' After the clamp the byte is at most Count - 1, so this selection stays in range. For
            ' example, a byte of 200 in a 64-item combo has just been rewritten to 63 and selects
            ' the last item.
            cboAdj4819_AdjWideSql(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        ' Narrow squelch table, 67 bytes at +269..+335, clamped to each combo's last item and
        ' written back.
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 269
        '1~67
        For i = 0 To 66
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_AdjNarrSql(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_AdjNarrSql(i).Items.Count - 1)
            End If
            cboAdj4819_AdjNarrSql(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '** 宽带静噪门限电压--宽带(0~10)
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336
        ' Eleven wide threshold bytes at +336..+346, followed by the eleven narrow ones at
        ' +347..+357 in the next loop. Both clamp to the last item, as the 67-byte tables do.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_WideSql(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_WideSql(i).Items.Count - 1)
            End If
            cboAdj4819_WideSql(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '** 窄带静噪门限电压(0~10)
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_NarrSql(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_NarrSql(i).Items.Count - 1)
            End If
            cboAdj4819_NarrSql(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '** RX SENSE配置
        '== 7 6 5 4 3 2 1 0
        '0   lnaGain  MixGain  PGaGain
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503
        ' These packed fields are not clamped. Each is cut out with a shift and a mask: a byte of
        ' &HB5 (1011 0101) gives LNA 5 from bits 7..5, mixer 2 from bits 4..3 and PGA 5 from bits
        ' 2..0. A field at or above its combo's item count throws and ends the load in
        ' ErrorHandler.
        frmAdj4816.cboAdj4819_RxSense_LnaGain.SelectedIndex = (gbytMcuFlash(Index) >> 5) And &H7
        frmAdj4816.cboAdj4819_RxSense_MixGain.SelectedIndex = (gbytMcuFlash(Index) >> 3) And &H3
        frmAdj4816.cboAdj4819_RxSense_PgaGain.SelectedIndex = (gbytMcuFlash(Index) >> 0) And &H7

        '** IN POWER OUT
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 501
        ' Same packing. High comes from bits 7..6 (0..3), middle from bits 5..3 and low from bits
        ' 2..0, so &HD3 (1101 0011) shows 3, 2 and 3. The "use this set" flag for these fields is
        ' the high nibble of byte +502, read further down.
        frmAdj4816.cboAdj4819_InPwrOut_High.SelectedIndex = (gbytMcuFlash(Index) >> 6) And &H3
        frmAdj4816.cboAdj4819_InPwrOut_Middle.SelectedIndex = (gbytMcuFlash(Index) >> 3) And &H7
        frmAdj4816.cboAdj4819_InPwrOut_Low.SelectedIndex = (gbytMcuFlash(Index) >> 0) And &H7

        '2014.5.16
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358
        ' VOX bytes +358..+368. Bytes +369..+381, between this block and the three bytes at +382,
        ' are not read by this function.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_AdjVoxMax(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_AdjVoxMax(i).Items.Count - 1)
            End If
            cboAdj4819_AdjVoxMax(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '2014.5.16-TOT按键音1~10
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486
        ' Ten bytes at +486..+495, right after the six threshold bytes that end at +485. Bytes
        ' +496..+500, before the packed byte at +501, are not read here.
        For i = 0 To 9
            '2014.10.18-TOT&MonVol
            If gbytMcuFlash(Index + i) > (cboAdj4819_BkLigBright(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_BkLigBright(i).Items.Count - 1)
            End If

            cboAdj4819_BkLigBright(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next

        '2014.5.16-MonVol=400HZ
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385
        ' Eleven bytes at +385..+395, between the three bytes at +382..+384 and the 18 adjustment
        ' bytes that start at +396.
        For i = 0 To 10
            '2013.12.16-检查写入数值是否大于EEP数值
            If gbytMcuFlash(Index + i) > (cboAdj4819_VolLevel(i).Items.Count - 1) Then
                '使用默认值
                gbytMcuFlash(Index + i) = CByte(cboAdj4819_VolLevel(i).Items.Count - 1)
            End If
            cboAdj4819_VolLevel(i).SelectedIndex = gbytMcuFlash(Index + i)
        Next


        '2014.8.6
        '** 门限静噪电平配置1~6
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480
        ' Bytes +480..+485 are clamped to the last item and written back. An empty combo is
        ' skipped, leaving both its byte and its selection alone.
        For i = 0 To 5
            ' Because Count > 0 is tested first, CByte(Count - 1) below never sees -1. This loop
            ' therefore cannot fail the way the earlier unguarded loops do on an empty combo.
            If cboAdj4819_AdjThresSql(i).Items.Count > 0 Then
                If gbytMcuFlash(Index + i) >= cboAdj4819_AdjThresSql(i).Items.Count Then
                    gbytMcuFlash(Index + i) = CByte(cboAdj4819_AdjThresSql(i).Items.Count - 1)
                End If
                cboAdj4819_AdjThresSql(i).SelectedIndex = gbytMcuFlash(Index + i)
            End If
        Next

        '** MIC防大小
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 382
        ' Empty combos are skipped. An out-of-range byte is reset to the midpoint Count \ 2
        ' rather than to the last item, so with 32 items a byte of 40 becomes 16 and is stored
        ' back.
        For i = 0 To 2
            If cboAdj4819_DeNoiseAdj(i).Items.Count > 0 Then
                If gbytMcuFlash(Index + i) >= cboAdj4819_DeNoiseAdj(i).Items.Count Then
                    gbytMcuFlash(Index + i) = CByte(cboAdj4819_DeNoiseAdj(i).Items.Count \ 2)
                End If
                cboAdj4819_DeNoiseAdj(i).SelectedIndex = gbytMcuFlash(Index + i)
            End If
        Next

        '电平，频偏，音频信号电压，翻转频率;
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396
        ' Same clamp as the threshold loop, over bytes +396..+413.
        For i = 0 To 17
            If cboAdj4819Adj(i).Items.Count > 0 Then
                If gbytMcuFlash(Index + i) >= cboAdj4819Adj(i).Items.Count Then
                    gbytMcuFlash(Index + i) = CByte(cboAdj4819Adj(i).Items.Count - 1)
                End If
                ' Entries 5 and 9 of this array, bytes +401 and +405, are the two Gain1 combos
                ' that the LYCG003 line below hides.
                cboAdj4819Adj(i).SelectedIndex = gbytMcuFlash(Index + i)
            End If
        Next
        ' Only the Gain1 labels and combos are hidden for LYCG003, and their values were already
        ' loaded above.
        If gstrMcuSort = "LYCG003" Then frmAdj4816.lblAdjMode_RxVol_Wide_Gain1.Visible = False : frmAdj4816.lblAdjMode_RxVol_Narrow_Gain1.Visible = False : frmAdj4816.cboAdj4819_RxVol_Wide_Gain1.Visible = False : frmAdj4816.cboAdj4819_RxVol_Narrow_Gain1.Visible = False

        '** 频偏
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 477
        ' The value at +477 is shown unchecked. Its enable byte +476 is read further down and
        ' counts as on only when it equals &H59.
        frmAdj4816.cboAdj4819_FreOffsetAdjDat.SelectedIndex = gbytMcuFlash(Index)

        '** 信道总数
        Index = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 414
        ' A zero byte or one above &H80 at +414 is replaced by &H10 and stored back. Valid bytes
        ' therefore run from 1 to 128.
        If gbytMcuFlash(Index) = &H0 Or gbytMcuFlash(Index) > &H80 Then gbytMcuFlash(Index) = &H10
        ' The entry is the byte minus 1. A byte of 1 selects entry 0, the default &H10 selects
        ' entry 15, and &H80 selects entry 127, which needs at least 128 items.
        frmAdj4816.cboAdj4819_ChTotalCnt.SelectedIndex = gbytMcuFlash(Index) - 1

        '** DeNoise Modu Status
        '== 7 6 5 4 3 2 1 0
        '0   BIT
        If gstrMcuSort = "LYCG003" Then
            ' Read from the fixed address &HFD70, not from the giADJMOMDE_ADDR_START-relative area. Only
            ' the low two bits are used, giving 0 to 3.
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.SelectedIndex = (gbytMcuFlash(&HFD70) >> 0) And &H3
        Else
            ' For other models the combo is cleared to no selection, and both it and its label are
            ' hidden. Byte &HFD70 is not read on this path.
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.SelectedIndex = -1
            frmAdj4816.lblAdj4816_DeNoiseModuStatus.Visible = False
            frmAdj4816.cboAdj4816_DeNoiseModuStatus.Visible = False
        End If

        '2014.4.4
        '** LCD显示排序
        '== 7 6 5 4 3 2 1 0
        '0   BIT
        frmAdj4816.cboAdj4816_LcdSort.SelectedIndex = (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 504) >> 0) And &H3

        If gstrMcuSort = "LYCG003" Then
            ' Three fixed 16-byte orders at &HFDB0..&HFDBF map to entries 0, 1 and 2, and any
            ' other content gives -1. For other models this combo is left untouched.
            If gbytMcuFlash(&HFDB0) = 10 And gbytMcuFlash(&HFDB1) = 11 And gbytMcuFlash(&HFDB2) = 5 And gbytMcuFlash(&HFDB3) = 4 And _
               gbytMcuFlash(&HFDB4) = 9 And gbytMcuFlash(&HFDB5) = 8 And gbytMcuFlash(&HFDB6) = 6 And gbytMcuFlash(&HFDB7) = 7 And _
               gbytMcuFlash(&HFDB8) = 13 And gbytMcuFlash(&HFDB9) = 12 And gbytMcuFlash(&HFDBA) = 2 And gbytMcuFlash(&HFDBB) = 3 And _
               gbytMcuFlash(&HFDBC) = 14 And gbytMcuFlash(&HFDBD) = 15 And gbytMcuFlash(&HFDBE) = 1 And gbytMcuFlash(&HFDBF) = 0 Then
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 0
            ElseIf gbytMcuFlash(&HFDB0) = 10 And gbytMcuFlash(&HFDB1) = 13 And gbytMcuFlash(&HFDB2) = 5 And gbytMcuFlash(&HFDB3) = 4 And _
               gbytMcuFlash(&HFDB4) = 11 And gbytMcuFlash(&HFDB5) = 3 And gbytMcuFlash(&HFDB6) = 2 And gbytMcuFlash(&HFDB7) = 12 And _
               gbytMcuFlash(&HFDB8) = 1 And gbytMcuFlash(&HFDB9) = 0 And gbytMcuFlash(&HFDBA) = 14 And gbytMcuFlash(&HFDBB) = 9 And _
               gbytMcuFlash(&HFDBC) = 6 And gbytMcuFlash(&HFDBD) = 7 And gbytMcuFlash(&HFDBE) = 15 And gbytMcuFlash(&HFDBF) = 8 Then
                ' Entry 0 matches no row of arrgbytEncKeySort. Entry 1 matches row 1 and entry 2
                ' matches row 0 of the table that Adj4816FetchEncKeySort builds.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 1
            ElseIf gbytMcuFlash(&HFDB0) = 10 And gbytMcuFlash(&HFDB1) = 13 And gbytMcuFlash(&HFDB2) = 9 And gbytMcuFlash(&HFDB3) = 14 And _
               gbytMcuFlash(&HFDB4) = 11 And gbytMcuFlash(&HFDB5) = 12 And gbytMcuFlash(&HFDB6) = 8 And gbytMcuFlash(&HFDB7) = 15 And _
               gbytMcuFlash(&HFDB8) = 5 And gbytMcuFlash(&HFDB9) = 2 And gbytMcuFlash(&HFDBA) = 6 And gbytMcuFlash(&HFDBB) = 1 And _
               gbytMcuFlash(&HFDBC) = 4 And gbytMcuFlash(&HFDBD) = 3 And gbytMcuFlash(&HFDBE) = 7 And gbytMcuFlash(&HFDBF) = 0 Then
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = 2
            Else
                ' -1 leaves the combo blank. gbytMcuFlash is not changed in any of these four
                ' cases.
                frmAdj4816.cboAdj4816_EncKeySort.SelectedIndex = -1
            End If
        End If

        '** 修改后的相关配置
        ' LYCG003 also refreshes the AD key rows of tpKey_4 here in the other family
        ' (JalnovexFirmware.ApplyAdjustKeyConfig(True)); no canonical function does that yet.
        '2013.12.26
        frmAdj4816.cboAdj4819_TxPowerTotalAdjDat.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 479)
        '-----------------------------------------------------------
        '************************************************
        '显示区段范围

        Adj4816FetchShowRange("Pwr_H", &HDA02, frmAdj4816.cboAdj4819_ShowRange_0, frmAdj4816.cboAdj4819_ShowRange_1, frmAdj4816.cboAdj4819_ShowRange_10, frmAdj4816.cboAdj4819_ShowRange_11)
        ' Each call passes its group's first code: &HDA02, &HDA04, &HDA06 or &HDA08. Adj_ShowRange
        ' writes only the INI key that belongs to that code, so each load writes back every
        ' group's Low_0 value as the index the combo accepted.
        Adj4816FetchShowRange("Pwr_M", &HDA04, frmAdj4816.cboAdj4819_ShowRange_2, frmAdj4816.cboAdj4819_ShowRange_3, frmAdj4816.cboAdj4819_ShowRange_12, frmAdj4816.cboAdj4819_ShowRange_13)
        Adj4816FetchShowRange("Pwr_L", &HDA06, frmAdj4816.cboAdj4819_ShowRange_4, frmAdj4816.cboAdj4819_ShowRange_5, frmAdj4816.cboAdj4819_ShowRange_14, frmAdj4816.cboAdj4819_ShowRange_15)
        Adj4816FetchShowRange("Sql", &HDA08, frmAdj4816.cboAdj4819_ShowRange_6, frmAdj4816.cboAdj4819_ShowRange_7, frmAdj4816.cboAdj4819_ShowRange_16, frmAdj4816.cboAdj4819_ShowRange_17)

        '4819 输出发射功率 bit 7
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 504) And &H80) <> &H0 Then
            ' Bit 7 of +504 shares the byte with the two-bit LCD order read above from bits 1..0.
            ' Bits 6..2 are not read.
            frmAdj4816.chkAdj4819_TxPower4819Output.Checked = True
        Else
            frmAdj4816.chkAdj4819_TxPower4819Output.Checked = False
        End If

        '2014.4.4
        '强制编程键切换 bit 7
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H80) <> &H0 Then
            ' Byte +505 is read bit by bit: 7 ForcePfKeySwiCh, 6 Use360Key, 5 PwrOnSk3, 4
            ' SwiChEntDetFre, and further down 3 LongPreShortTime, 2 TxCloseLamp, 1 AfPwrRevCtl
            ' and 0 HaveDeNoiseModu. Each box is set both ways, so a box left checked by an
            ' earlier load is cleared when its bit is 0.
            frmAdj4816.chkAdj4819_ForcePfKeySwiCh.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForcePfKeySwiCh.Checked = False
        End If

        '2014.8.22
        '开机只按360到设置菜单 bit 6
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H40) <> &H0 Then
            frmAdj4816.chkAdj4819_Use360Key.Checked = True
        Else
            frmAdj4816.chkAdj4819_Use360Key.Checked = False
        End If

        '2014.8.22
        '开机3键：菜单 bit 5
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H20) <> &H0 Then
            frmAdj4816.chkAdj4819_PwrOnSk3.Checked = True
        Else
            frmAdj4816.chkAdj4819_PwrOnSk3.Checked = False
        End If

        '2014.8.27
        '检测到频点停止扫描 bit 4
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H10) <> &H0 Then
            frmAdj4816.chkAdj4819_SwiChEntDetFre.Checked = True
        Else
            frmAdj4816.chkAdj4819_SwiChEntDetFre.Checked = False
        End If

        '2014.4.4
        '匹配密钥频道排序 bit 0
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H1) <> &H0 Then
            ' Byte +506 bits 0..6 feed, in order, MatKeySort, DetFreAutoNext, SavePfKeySwiCh,
            ' SwiAnZone_1_2, PttAlwaysTx, ForbidVhfTx and ForbidUhfTx. Bit 7 is not read.
            frmAdj4816.chkAdj4819_MatKeySort.Checked = True
        Else
            frmAdj4816.chkAdj4819_MatKeySort.Checked = False
        End If

        '2014.4.4
        '检测到频点自动下一个 bit 1
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H2) <> &H0 Then
            frmAdj4816.chkAdj4819_DetFreAutoNext.Checked = True
        Else
            frmAdj4816.chkAdj4819_DetFreAutoNext.Checked = False
        End If

        '2014.4.4
        '根据上次编程键设置切换 bit 2
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H4) <> &H0 Then
            frmAdj4816.chkAdj4819_SavePfKeySwiCh.Checked = True
        Else
            frmAdj4816.chkAdj4819_SavePfKeySwiCh.Checked = False
        End If

        '区锁住 bit 3
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H8) <> &H0 Then
            frmAdj4816.chkAdj4819_SwiAnZone_1_2.Checked = True
        Else
            frmAdj4816.chkAdj4819_SwiAnZone_1_2.Checked = False
        End If
        'PTT关闭后常发 bit 4
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H10) <> &H0 Then
            frmAdj4816.chkAdj4819_PttAlwaysTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_PttAlwaysTx.Checked = False
        End If
        'VHF禁发 bit 5
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H20) <> &H0 Then
            frmAdj4816.chkAdj4819_ForbidVhfTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForbidVhfTx.Checked = False
        End If
        'UHF禁发 bit 6
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 506) And &H40) <> &H0 Then
            frmAdj4816.chkAdj4819_ForbidUhfTx.Checked = True
        Else
            frmAdj4816.chkAdj4819_ForbidUhfTx.Checked = False
        End If

        '2015.1.6
        '配置 bit 0
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H1) <> &H0 Then
            ' Byte +507 uses all eight bits, bit n feeding chkAdj4819_Cfg3_Bit_n. A byte of &H85
            ' checks bits 0, 2 and 7 and clears the other five.
            frmAdj4816.chkAdj4819_Cfg3_Bit_0.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_0.Checked = False
        End If
        'AB区间自动跳段 bit 1
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H2) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_1.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_1.Checked = False
        End If
        'TOT常发 bit 2
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H4) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_2.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_2.Checked = False
        End If

        '2014.7.3
        '发射时锁定发射功率同时锁定物理信道 bit 3
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H8) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_3.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_3.Checked = False
        End If

        '2014.9.16
        'WX信道的某个子频道编程后应用至本信道组内的所有信道 bit 4
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H10) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_4.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_4.Checked = False
        End If

        '2014.11.8
        '显示"W/N"字符 bit 5
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H20) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_5.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_5.Checked = False
        End If

        '2014.12.25
        'WX信道的某个子频道编程后同时应用至本信道组内和本信道组外的所有信道 bit 6
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H40) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_6.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_6.Checked = False
        End If
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 507) And &H80) <> &H0 Then
            frmAdj4816.chkAdj4819_Cfg3_Bit_7.Checked = True
        Else
            frmAdj4816.chkAdj4819_Cfg3_Bit_7.Checked = False
        End If

        '** RX SENSE 使用此参数组
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) And &HF) = &H5 Then
            ' Byte +502 carries two flags as nibbles, and each counts only when its nibble is
            ' exactly 5. &H55 sets both boxes, while &H5A sets only the IN POWER OUT box because
            ' its low nibble is A.
            frmAdj4816.chkAdj4819_RxSense_UseThisSet.Checked = True
        Else
            frmAdj4816.chkAdj4819_RxSense_UseThisSet.Checked = False
        End If

        '** IN POWER OUT 使用此参数组
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) And &HF0) = &H50 Then
            frmAdj4816.chkAdj4819_InPwrOut_UseThisSet.Checked = True
        Else
            frmAdj4816.chkAdj4819_InPwrOut_UseThisSet.Checked = False
        End If

        '2014.7.12
        '信令呼叫时间选择 bit 3
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H8) <> &H0 Then
            frmAdj4816.chkAdj4819_LongPreShortTime.Checked = True
        Else
            frmAdj4816.chkAdj4819_LongPreShortTime.Checked = False
        End If

        '发射关背光 bit 2
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H4) <> &H0 Then
            frmAdj4816.chkAdj4816_TxCloseLamp.Checked = True
        Else
            frmAdj4816.chkAdj4816_TxCloseLamp.Checked = False
        End If

        'AF&PWR REV设置 bit 1
        If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H2) <> &H0 Then
            frmAdj4816.chkAdj4816_AfPwrRevCtl.Checked = True
        Else
            frmAdj4816.chkAdj4816_AfPwrRevCtl.Checked = False
        End If

        '2014.4.4
        '有一键调整的去噪调谐 bit 0
        If gstrMcuSort = "LYCG003" Then
            ' For LYCG003 the box is hidden and its Checked state is left as it was, not read from
            ' bit 0.
            frmAdj4816.chkAdj4819_HaveDeNoiseModu.Visible = False
        Else
            ' Other models take the box straight from bit 0 of +505.
            If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505) And &H1) <> &H0 Then
                frmAdj4816.chkAdj4819_HaveDeNoiseModu.Checked = True
            Else
                frmAdj4816.chkAdj4819_HaveDeNoiseModu.Checked = False
            End If
        End If

        '**  频偏  使能
        If gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476) = &H59 Then
            ' Enable bytes are exact markers: +476 must be &H59 and +478 must be &H95. Any other
            ' byte reads as off, even one whose set bits include those of the marker.
            frmAdj4816.chkAdj4819_FreOffsetAdjEnable.Checked = True
        Else
            frmAdj4816.chkAdj4819_FreOffsetAdjEnable.Checked = False
        End If
        '**  发射功率  使能
        If gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 478) = &H95 Then
            frmAdj4816.chkAdj4819_TxPowerTotalAdjEnable.Checked = True
        Else
            frmAdj4816.chkAdj4819_TxPowerTotalAdjEnable.Checked = False
        End If

        '2014.6.18
        If gstrMcuSort = "LYCG003" Then
            ' The company ID is the bytes at giAPP_ID_ADDR_START-7 and -6, in that order. The
            ' selector text comes from the fixed address &HFD8E.
            frmAdj4816.txtAdj4819_CompanyId.Text = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7)) + HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 6))
            frmAdj4816.cboCompanyIdSel.Text = CStr(gbytMcuFlash(&HFD8E))
        End If
        ' CM uses the same two bytes as the company ID. UID lists the byte at giAPP_ID_ADDR_START+1
        ' before the byte at giAPP_ID_ADDR_START, the reverse of address order.
        If gstrMcuSort = "LYCG003" Then frmAdj4816.txtAdj4819_SoftId.Text = "CM:" + HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7)) + HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 6)) + "    UID:" + HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START + 1)) + HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START))

        '2015.1.22
        Call Adj4816FetchAdBatCmp()

        '2014.9.23
        Dim chec_sum As Integer = &H5A
        ' Checksum rule, the same one Adj4816_4819BatVoltToAdCmpAddChk writes: start at &H5A and
        ' add the 53 bytes +513..+565, entries 1..53 of the 54-byte table. The total Mod 256 must
        ' equal byte +512. If those bytes add up to 1000, the sum is 1090 and +512 must hold 66.
        For Temp = 1 To ADJ_MODE_01A_BAT_AD_PARA_CNT - 1
            chec_sum = chec_sum + gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + Temp)
        Next
        ' The low nibble of +513 is the battery number within its kind. The kind is in bits 7..6
        ' and is tested below; bits 5..4 are ignored.
        Dim CheckCurrentBat As Byte = CByte(gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + 1) And &HF)

        ' All six buttons are cleared first. A bad checksum, a kind of 2 or 3, or a number the
        ' branches below do not list therefore leaves none selected.
        frmAdj4816.radAdj4819_BatCfg_0.Checked = False
        frmAdj4816.radAdj4819_BatCfg_16.Checked = False
        frmAdj4816.radAdj4819_BatCfg_17.Checked = False
        frmAdj4816.radAdj4819_BatCfg_18.Checked = False
        frmAdj4816.radAdj4819_BatCfg_19.Checked = False
        frmAdj4816.radAdj4819_BatCfg_20.Checked = False

        'Sub Bat Sel-- Main Bat Sel
        If gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + 0) = chec_sum Mod 256 Then
            ' Kind 0 (bits 7..6 = 00) accepts only number 0 and maps to radAdj4819_BatCfg_0. Kind
            ' 1 (&H40) accepts 0..4 and maps to radAdj4819_BatCfg_16..20. These are the byte-1
            ' values &H0 and &H40..&H44 that Adj4816FetchAdBatCmp writes to rows 0 and &H10..&H14,
            ' that is rows 16..20.
            If (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + 1) And &HC0) = 0 Then
                'Sub-0
                If (CheckCurrentBat = 0) Then frmAdj4816.radAdj4819_BatCfg_0.Checked = True
            ElseIf (gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 512 + 1) And &HC0) = (1 * &H40) Then
                'Main-0~4
                If (CheckCurrentBat = 0) Then frmAdj4816.radAdj4819_BatCfg_16.Checked = True
                If (CheckCurrentBat = 1) Then frmAdj4816.radAdj4819_BatCfg_17.Checked = True
                If (CheckCurrentBat = 2) Then frmAdj4816.radAdj4819_BatCfg_18.Checked = True
                If (CheckCurrentBat = 3) Then frmAdj4816.radAdj4819_BatCfg_19.Checked = True
                If (CheckCurrentBat = 4) Then frmAdj4816.radAdj4819_BatCfg_20.Checked = True
            End If
        End If
        '-----------------------------------------------------------
        '-----------------------------------------------------------
        'This code for 2A00.
        If gstrMcuSort <> "LYCG003" Then
            ' From here Index holds an address, not an offset. Address A is read from
            ' gbytMcuFlash(giADJMOMDE_ADDR_START + A - ADJ_2A00_FIR_ADDR) and shown in array entry
            ' A - &H2A01. &H2A01..&H2ACC is 204 addresses, one per control in cboAdj4816_2AXX.
            For Index = &H2A01 To &H2ACC
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2AXX(Index - &H2A01).Items.Count > 0 Then
                    ' Empty combos are skipped. A byte at or above the item count is set to the
                    ' last item and written back.
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2AXX(Index - &H2A01).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2AXX(Index - &H2A01).Items.Count - 1)
                    End If
                    ' After the clamp the selection is in range. The clamp and the selection use
                    ' the same computed offset: Index &H2A10 reads and writes
                    ' giADJMOMDE_ADDR_START + &H10 and drives array entry &H0F.
                    cboAdj4816_2AXX(Index - &H2A01).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            ' &H2B01..&H2B33 is 51 addresses for the 51 controls of cboAdj4816_2BXX.
            For Index = &H2B01 To &H2B33
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2BXX(Index - &H2B01).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2BXX(Index - &H2B01).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2BXX(Index - &H2B01).Items.Count - 1)
                    End If
                    cboAdj4816_2BXX(Index - &H2B01).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            ' Addresses &H2B67..&H2BCC, 102 of them, feed cboAdj4816_2CXX. Addresses
            ' &H2B34..&H2B66, between this block and the previous one, are not read here.
            For Index = &H2B67 To &H2BCC
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2CXX(Index - &H2B67).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2CXX(Index - &H2B67).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2CXX(Index - &H2B67).Items.Count - 1)
                    End If
                    cboAdj4816_2CXX(Index - &H2B67).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            ' &H2AEA..&H2AF4 is 11 addresses for the 11 controls of cboAdj4816_2D0_2D10, read at
            ' offsets &HEA..&HF4.
            For Index = &H2AEA To &H2AF4
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2D0_2D10(Index - &H2AEA).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2D0_2D10(Index - &H2AEA).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2D0_2D10(Index - &H2AEA).Items.Count - 1)
                    End If
                    cboAdj4816_2D0_2D10(Index - &H2AEA).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            ' &H2AF5..&H2AFF, offsets &HF5..&HFF, completes the run that began at &H2AEA.
            For Index = &H2AF5 To &H2AFF
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2NXX(Index - &H2AF5).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2NXX(Index - &H2AF5).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2NXX(Index - &H2AF5).Items.Count - 1)
                    End If
                    cboAdj4816_2NXX(Index - &H2AF5).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            ' This block and the next repeat the previous two, 256 bytes higher: offsets
            ' &H1EA..&H1F4 here and &H1F5..&H1FF in the next loop.
            For Index = &H2BEA To &H2BF4
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2FXX(Index - &H2BEA).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2FXX(Index - &H2BEA).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2FXX(Index - &H2BEA).Items.Count - 1)
                    End If
                    cboAdj4816_2FXX(Index - &H2BEA).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next

            For Index = &H2BF5 To &H2BFF
                '2013.12.18-检查写入数值是否大于EEP数值
                If cboAdj4816_2GXX(Index - &H2BF5).Items.Count > 0 Then
                    If gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) >= cboAdj4816_2GXX(Index - &H2BF5).Items.Count Then
                        '使用默认值
                        gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR) = CByte(cboAdj4816_2GXX(Index - &H2BF5).Items.Count - 1)
                    End If
                    cboAdj4816_2GXX(Index - &H2BF5).SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + Index - ADJ_2A00_FIR_ADDR)
                End If
            Next


            ' These three flags count as set only when the byte is exactly &H5A. Offsets
            ' &HD3..&HE8 lie between the first table (ending at offset &HCC) and the &HEA block,
            ' so they are the bytes of addresses &H2AD3..&H2AE8 in the same map.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD3) = &H5A Then frmAdj4816.chkAdj4816_7.Checked = True Else frmAdj4816.chkAdj4816_7.Checked = False
            ' +D8 feeds chkAdj4816_8 and +D6 feeds chkAdj4816_9, so the flag bytes do not follow
            ' box order.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD8) = &H5A Then frmAdj4816.chkAdj4816_8.Checked = True Else frmAdj4816.chkAdj4816_8.Checked = False
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD6) = &H5A Then frmAdj4816.chkAdj4816_9.Checked = True Else frmAdj4816.chkAdj4816_9.Checked = False
            ' Bytes +D4, +D5, +DF, +E0 and +D7 are reset to 8, 9, 8, 9 and 47 respectively when
            ' zero or above the item count. The reset value is stored back into gbytMcuFlash.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD4) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HD4) > frmAdj4816.cboAdj4816_0D4.Items.Count Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HD4) = 8
            ' For a byte in 1..Count the selection is the byte itself, so the default 8 selects
            ' index 8, the ninth item.
            frmAdj4816.cboAdj4816_0D4.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HD4)
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD5) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HD5) > frmAdj4816.cboAdj4816_0D5.Items.Count Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HD5) = 9
            frmAdj4816.cboAdj4816_0D5.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HD5)
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDF) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HDF) > frmAdj4816.cboAdj4816_0DF.Items.Count Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HDF) = 8
            ' A byte equal to the item count passes the check above. For +DF such a byte is shown
            ' as 0, while gbytMcuFlash keeps the byte itself.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDF) < frmAdj4816.cboAdj4816_0DF.Items.Count Then
                frmAdj4816.cboAdj4816_0DF.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HDF)
            Else
                frmAdj4816.cboAdj4816_0DF.SelectedIndex = 0
            End If
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HE0) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HE0) > frmAdj4816.cboAdj4816_0E0.Items.Count Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HE0) = 9
            frmAdj4816.cboAdj4816_0E0.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE0)
            ' The fallback for +D7 is 47. As a selection it needs at least 48 items in
            ' cboAdj4816_0D7.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HD7) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HD7) > frmAdj4816.cboAdj4816_0D7.Items.Count Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HD7) = 47
            frmAdj4816.cboAdj4816_0D7.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HD7)

            ' Bytes +DA..+DD and +E1..+E4 hold four times the shown value. Zero, or anything above
            ' the item count * 4, is reset to default * 4 and stored back. The display is byte \ 4,
            ' which drops the low two bits: the +DA default 58 * 4 = 232 shows 58, and a byte of
            ' 233 also shows 58.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDA) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HDA) > frmAdj4816.cboAdj4816_0DA.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HDA) = 58 * 4
            frmAdj4816.cboAdj4816_0DA.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HDA) \ 4
            ' Defaults are stored as default * 4: +DB 148, +DC 128 and +DD 80. Dividing by 4 gives
            ' back the default index, for example 148 \ 4 = 37.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDB) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HDB) > frmAdj4816.cboAdj4816_0DB.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HDB) = 37 * 4
            frmAdj4816.cboAdj4816_0DB.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HDB) \ 4
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDC) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HDC) > frmAdj4816.cboAdj4816_0DC.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HDC) = 32 * 4
            frmAdj4816.cboAdj4816_0DC.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HDC) \ 4
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HDD) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HDD) > frmAdj4816.cboAdj4816_0DD.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HDD) = 20 * 4
            frmAdj4816.cboAdj4816_0DD.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HDD) \ 4

            ' The second group uses the same scheme: +E1 defaults to 124 (index 31), +E2 to 84
            ' (21), +E3 to 80 (20) and +E4 to 40 (10). Bytes +DE and +E9 are not read.
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HE1) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HE1) > frmAdj4816.cboAdj4816_0E1.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HE1) = 31 * 4
            frmAdj4816.cboAdj4816_0E1.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE1) \ 4
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HE2) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HE2) > frmAdj4816.cboAdj4816_0E2.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HE2) = 21 * 4
            frmAdj4816.cboAdj4816_0E2.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE2) \ 4
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HE3) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HE3) > frmAdj4816.cboAdj4816_0E3.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HE3) = 20 * 4
            frmAdj4816.cboAdj4816_0E3.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE3) \ 4
            If gbytMcuFlash(giADJMOMDE_ADDR_START + &HE4) = &H0 Or gbytMcuFlash(giADJMOMDE_ADDR_START + &HE4) > frmAdj4816.cboAdj4816_0E4.Items.Count * 4 Then gbytMcuFlash(giADJMOMDE_ADDR_START + &HE4) = 10 * 4
            frmAdj4816.cboAdj4816_0E4.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE4) \ 4

            ' Each of the bytes +E5..+E8 holds two 4-bit fields: \ 16 keeps the high nibble and
            ' And &HF the low one. So &H3A shows 3 in the _H combo and 10 in the _L combo. Nothing
            ' is clamped or written back here.
            frmAdj4816.cboAdj4816_0E5_H.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE5) \ 16
            frmAdj4816.cboAdj4816_0E6_H.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE6) \ 16
            frmAdj4816.cboAdj4816_0E7_H.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE7) \ 16
            frmAdj4816.cboAdj4816_0E8_H.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE8) \ 16

            frmAdj4816.cboAdj4816_0E5_L.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE5) And &HF
            frmAdj4816.cboAdj4816_0E6_L.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE6) And &HF
            frmAdj4816.cboAdj4816_0E7_L.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE7) And &HF
            frmAdj4816.cboAdj4816_0E8_L.SelectedIndex = gbytMcuFlash(giADJMOMDE_ADDR_START + &HE8) And &HF
        End If
        '-----------------------------------------------------------
        ProgramOptMask_Dec()
        ' Returning here keeps the normal path out of ErrorHandler, which would call
        ' ProgramOptMask_Dec a second time and report an error. The ProgramOptMask_Inc at the start
        ' is matched by exactly one ProgramOptMask_Dec on each path, and any new exit has to keep
        ' that pairing.
        Return True
' Any statement after On Error GoTo ErrorHandler lands here, including a failure in
' Adj4816FetchShowRange or Adj4816FetchAdBatCmp. An exception while the local control arrays are
' being built comes before that statement and goes to the caller instead.
ErrorHandler: '  自定义错误处理程序。
        '-----------------------------------------------------------
        ProgramOptMask_Dec()
        ShowErr("modAdj4816->Adj4816FetchConfig")
        Return False
    End Function

    ''' <summary>
    ''' Builds six battery tables in arrgbytBatAdParaSort, one per call to
    ''' Adj4816_4819BatVoltToAdCmpAddChk. Each block sets byte 1 of its row and then all 13 pairs of
    ''' arrgiBatAdVolt, because the converter reads that shared array as it finds it. Row &amp;H0 is
    ''' scaled by 15360/15840 and rows &amp;H10..&amp;H14 by 15360/27390. Always returns True.
    ''' </summary>
    Public Function Adj4816FetchAdBatCmp() As Boolean
        ' Byte 1 = &H0 means kind 0, number 0, the value that Adj4816FetchConfig matches to
        ' radAdj4819_BatCfg_0.
        arrgbytBatAdParaSort(&H0, 1) = &H0
        arrgiBatAdVolt(&H0, 0) = 0
        arrgiBatAdVolt(&H0, 1) = 150
        ' Consecutive pairs overlap. Pair 1 ends at 315, while pair 2 runs from 200 to 325 and
        ' pair 3 from 320 to 330, so a value can fall inside more than one pair.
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
        ' Pair 9 has an open top (65536), and pairs 10..12 consist only of markers. All of these
        ' become &HFF, &HFF in the table.
        arrgiBatAdVolt(&H9, 1) = 65536
        arrgiBatAdVolt(&HA, 0) = 65536
        arrgiBatAdVolt(&HA, 1) = 65536
        arrgiBatAdVolt(&HB, 0) = 65536
        arrgiBatAdVolt(&HB, 1) = 65536
        arrgiBatAdVolt(&HC, 0) = 65536
        arrgiBatAdVolt(&HC, 1) = 65536
        ' With the row-0 ratio, the upper bound 315 of pair 1 becomes 315 * 15360 \ 15840 = 305.
        ' It is stored as bytes 49 and 1 at entries 8 and 9.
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
        ' Rows &H10..&H14 use the divisor 27390. The first upper bound, 5 * 70 = 350, becomes 350
        ' * 15360 \ 27390 = 196, a single low byte with a high byte of 0.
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

        ' Row &H12 moves the same boundary to 650 and 645 and otherwise repeats row &H10.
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
        ' Row &H13 moves the pair 4/5 boundary to 680 and 675. It also moves pair 5's top and pair
        ' 6's bottom to 720 and 715.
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
        ' Row &H14 moves the pair 4/5 boundary to 690 and 685, with the same 720 and 715 as row
        ' &H13 at the pair 5/6 boundary.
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
    ''' Converts the 13 pairs in arrgiBatAdVolt into row iSort of arrgbytBatAdParaSort and then
    ''' writes its check byte. Each value v becomes v * iRatioFeiZi \ iRatioFeiMu, rounded down, and
    ''' is stored low byte first. Pair i fills entries 2+4i..5+4i, lower value first. Byte 1 must
    ''' already be set, because it is part of the sum. Always returns True.
    ''' </summary>
    Public Function Adj4816_4819BatVoltToAdCmpAddChk(ByVal iSort As Integer, ByVal iRatioFeiZi As Integer, ByVal iRatioFeiMu As Integer) As Boolean
        Dim iVoltAdTemp As Integer
        For i = 0 To 12
            ' The marker is tested before scaling, so it is stored as exactly 65535 (bytes &HFF,
            ' &HFF) and not as a scaled number.
            If arrgiBatAdVolt(i, 0) = 65536 Then
                iVoltAdTemp = 65535
            Else
                iVoltAdTemp = arrgiBatAdVolt(i, 0)
                ' The multiply is done in Integer before the divide. The largest value given here,
                ' 930, times 15360 is 14,284,800, well inside Integer range.
                iVoltAdTemp = iVoltAdTemp * iRatioFeiZi
                iVoltAdTemp = iVoltAdTemp \ iRatioFeiMu
            End If

            ' Mod 256 and \ 256 split the value into its low and high bytes, so 305 gives 49 then
            ' 1. CType to Byte accepts only 0..255, so a scaled value must stay below 65536.
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 0) = CType((iVoltAdTemp Mod (&H1 * &H100)), Byte)
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 1) = CType((iVoltAdTemp \ (&H1 * &H100)), Byte)
            If arrgiBatAdVolt(i, 1) = 65536 Then
                iVoltAdTemp = 65535
            Else
                iVoltAdTemp = arrgiBatAdVolt(i, 1)
                iVoltAdTemp = iVoltAdTemp * iRatioFeiZi
                iVoltAdTemp = iVoltAdTemp \ iRatioFeiMu
            End If
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 2) = CType((iVoltAdTemp Mod (&H1 * &H100)), Byte)
            arrgbytBatAdParaSort(iSort, 2 + (i * 4) + 3) = CType((iVoltAdTemp \ (&H1 * &H100)), Byte)
        Next
        ' (5 * 16) + 10 is &H5A, the same seed that Adj4816FetchConfig uses for the check against
        ' byte +512.
        Dim iAdd As Integer = (5 * 16) + 10
        For iCnt = 1 To ADJ_MODE_01A_BAT_AD_PARA_CNT - 1

            iAdd += arrgbytBatAdParaSort(iSort, iCnt)
        Next
        ' Entry 0 is left out of the sum because it receives the result. A seed of 90 plus entries
        ' totalling 1000 gives 1090 Mod 256 = 66.
        arrgbytBatAdParaSort(iSort, 0) = CType((iAdd Mod &H100), Byte)
        Return True
    End Function

    ''' <summary>
    ''' Fills the five 16-byte rows of arrgbytEncKeySort with fixed values and returns True. Row 0
    ''' is the order that Adj4816FetchConfig maps to entry 2 of cboAdj4816_EncKeySort, and row 1 the
    ''' one it maps to entry 1. Rows 2, 3 and 4 copy row 0 except for the last byte, which is 3, 2
    ''' and 1 instead of 0. Nothing here reads gbytMcuFlash.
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
    ''' Rebuilds the step list cboAdj4816_OnLineAdj_NowAdj from twelve check boxes and their begin
    ''' and end combos. Groups 0..3 are high power, 4..7 middle and 8..11 low. Each checked group
    ''' adds one item per index j from begin to end, labelled with the level prefix and j * 10.
    ''' Returns True, or after ShowErr the default False.
    ''' </summary>
    Public Function Adj_InitOnLinePwrAdj() As Boolean
        On Error GoTo Err_
        Dim i, iEndIndex, iMhzIndex, j As Integer
        Dim strHml As String
        Dim chkAdjItem(12 - 1) As CheckBox
        Dim cboBegin(12 - 1), cboEnd(12 - 1) As ComboBox
        ' chkAdjItem k pairs with cboBegin 2k (begin) and 2k+1 (end). Both arrays must keep this
        ' order, because the loop computes the combo index from the group number.
        chkAdjItem = New CheckBox() {frmAdj4816.chkAdj4816_OnLineAdj_0, frmAdj4816.chkAdj4816_OnLineAdj_1, frmAdj4816.chkAdj4816_OnLineAdj_2, frmAdj4816.chkAdj4816_OnLineAdj_3, _
                                        frmAdj4816.chkAdj4816_OnLineAdj_20, frmAdj4816.chkAdj4816_OnLineAdj_21, frmAdj4816.chkAdj4816_OnLineAdj_22, frmAdj4816.chkAdj4816_OnLineAdj_23, _
                                        frmAdj4816.chkAdj4816_OnLineAdj_40, frmAdj4816.chkAdj4816_OnLineAdj_41, frmAdj4816.chkAdj4816_OnLineAdj_42, frmAdj4816.chkAdj4816_OnLineAdj_43}
        cboBegin = New ComboBox() {frmAdj4816.cboAdj4816_OnLineAdj_0, frmAdj4816.cboAdj4816_OnLineAdj_1, frmAdj4816.cboAdj4816_OnLineAdj_2, frmAdj4816.cboAdj4816_OnLineAdj_3, frmAdj4816.cboAdj4816_OnLineAdj_4, frmAdj4816.cboAdj4816_OnLineAdj_5, frmAdj4816.cboAdj4816_OnLineAdj_6, frmAdj4816.cboAdj4816_OnLineAdj_7, _
                                    frmAdj4816.cboAdj4816_OnLineAdj_20, frmAdj4816.cboAdj4816_OnLineAdj_21, frmAdj4816.cboAdj4816_OnLineAdj_22, frmAdj4816.cboAdj4816_OnLineAdj_23, frmAdj4816.cboAdj4816_OnLineAdj_24, frmAdj4816.cboAdj4816_OnLineAdj_25, frmAdj4816.cboAdj4816_OnLineAdj_26, frmAdj4816.cboAdj4816_OnLineAdj_27, _
                                    frmAdj4816.cboAdj4816_OnLineAdj_40, frmAdj4816.cboAdj4816_OnLineAdj_41, frmAdj4816.cboAdj4816_OnLineAdj_42, frmAdj4816.cboAdj4816_OnLineAdj_43, frmAdj4816.cboAdj4816_OnLineAdj_44, frmAdj4816.cboAdj4816_OnLineAdj_45, frmAdj4816.cboAdj4816_OnLineAdj_46, frmAdj4816.cboAdj4816_OnLineAdj_47}

        ' The list is cleared first, so the previous selection is lost and Adj_SwiOnLinePwrAdjItem
        ' starts again from no selection.
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Clear()
        For iMhzIndex = 0 To 12 - 1
            If iMhzIndex <= 3 Then
                ' In every prefix the first character is H, M or L and the number starts at
                ' character 12. Adj_SwiOnLinePwrAdjItem depends on both positions, so all three
                ' prefixes must keep this length.
                strHml = "High_高功 __ "
            ElseIf iMhzIndex <= 7 Then
                strHml = "Mid _中功 __ "
            Else
                strHml = "Low _低功 __ "
            End If
            If chkAdjItem(iMhzIndex).Checked Then
                i = cboBegin(iMhzIndex * 2).SelectedIndex
                iEndIndex = cboBegin((iMhzIndex * 2) + 1).SelectedIndex
                ' -1 in either combo skips the group, and so does an end below the begin. Begin 3
                ' and end 5 add three items ending in 30, 40 and 50.
                If (i <> -1) And (iEndIndex <> -1) Then
                    If iEndIndex >= i Then
                        For j = i To iEndIndex
                            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Add(strHml & CStr(j * 10))
                        Next
                    End If
                End If
            End If
        Next

        Return True
Err_:
        ShowErr("modAdj4816->Adj_InitOnLinePwrAdj")
    End Function
    ''' <summary>
    ''' Moves the step list one item down (iUd = 0) or up (iUd = 1), then publishes the result:
    ''' gstrOnLineAdjPowerHml, the matching tcAdj4816_5 page, the caption and
    ''' giOnLineAdjPowerFreArr. Any other iUd only republishes the current item. Does nothing unless
    ''' chkAdj4816_11 is checked. Returns True, or after ShowErr the default False.
    ''' </summary>
    Public Function Adj_SwiOnLinePwrAdjItem(ByVal iUd As Integer) As Boolean
        On Error GoTo Err_
        Dim strHml, str1 As String
        Dim iCnt As Integer
        If frmAdj4816.chkAdj4816_11.Checked = True Then
            ' The timer that Adj_OnLinePwrAdjComOp arms is stopped here, before the step moves.
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False
            If iUd = 0 Then
                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' With SelectedIndex at -1 or 0, moving down selects item 0, so a freshly
                    ' built list starts at its first item.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex <= 0 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex = 0
                    Else
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex -= 1
                    End If
                End If
            ElseIf iUd = 1 Then
                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' Moving up stops at the last item. From -1 it goes to item 0, because -1 is
                    ' below Count - 1.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex < frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count - 1 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex += 1
                    End If
                End If
            End If
            ' With nothing selected, the first character matches none of H, M or L and the tab
            ' page is left alone. gstrOnLineAdjPowerHml is still overwritten, which makes
            ' Adj_SwiOnLinePwrAdjDat return False until a step is chosen.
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
                ' The caption is characters 6 and 7, a space, the number from character 12 to the
                ' end, and "MHz". For an item ending in 130 it ends in "130MHz".
                frmAdj4816.lblAdj4816_OnLineAdj_0.Text = Mid(str1, 6, 2) & " " + Mid(str1, &H1 * &HC, Len(str1) - (&H1 * &HC) + 1) + "MHz"
                frmAdj4816.lblAdj4816_OnLineAdj_1.Text = ""
                ' Dividing by 10 undoes the j * 10 of Adj_InitOnLinePwrAdj, so 130 gives column
                ' 13. A tail that is not a number makes CInt throw, and the function ends in
                ' ShowErr.
                giOnLineAdjPowerFreArr = CInt(Mid(str1, &H1 * &HC, Len(str1) - (&H1 * &HC) + 1)) \ 10
            End If
        End If
        Return True
Err_:
        ShowErr("modAdj4816->Adj_SwiOnLinePwrAdjItem")
    End Function
    ''' <summary>
    ''' Changes the value of the current step in the high, middle or low table and sends it. iUd 0
    ''' steps down, stopping at 0; 1 steps up, stopping at 255; 256..511 set iUd - 256 directly; any
    ''' other code resends the current value. There is no error handler here, so an exception, such
    ''' as an index the combo lacks, goes to the caller.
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

        ' If gstrOnLineAdjPowerHml is none of "H", "M" or "L", no combo is read or written and
        ' nothing is sent.
        If gstrOnLineAdjPowerHml = "H" Then
            ' giOnLineAdjPowerFreArr must be 0..66 to index these 67-entry arrays.
            i = combo_Column(giOnLineAdjPowerFreArr).SelectedIndex
        ElseIf gstrOnLineAdjPowerHml = "M" Then
            i = cboPwrMid_Column(giOnLineAdjPowerFreArr).SelectedIndex
        ElseIf gstrOnLineAdjPowerHml = "L" Then
            i = cboPwrLow_Column(giOnLineAdjPowerFreArr).SelectedIndex
        Else
            Return False
        End If

        If iUd = 0 Then
            ' From -1 (no selection), stepping down keeps -1 and stepping up gives 0. A value of
            ' 37 with iUd = 0 becomes 36, and iUd = 300 sets 44.
            If i > 0 Then
                i -= 1
            End If
        ElseIf iUd = 1 Then
            If i < 255 Then
                i += 1
            End If
        ElseIf iUd = 2 Then
        ElseIf iUd >= 256 And iUd <= 511 Then
            i = iUd - 256
        End If
        frmAdj4816.lblAdj4816_OnLineAdj_2.Text = CStr(i)
        If gstrOnLineAdjPowerHml = "H" Then
            combo_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        ElseIf gstrOnLineAdjPowerHml = "M" Then
            cboPwrMid_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        ElseIf gstrOnLineAdjPowerHml = "L" Then
            cboPwrLow_Column(giOnLineAdjPowerFreArr).SelectedIndex = i
        End If

        ' The send result is not checked. This function returns True once the combo has been
        ' updated.
        Adj_OnLinePwrAdjComOp(i)
        Return True
    End Function
    ''' <summary>
    ''' Sends one 10-byte power-setting frame over the serial port and reports the outcome on
    ''' frmAdj4816. It records iPwrAdjDat and arms tmrAdj4816_OnLineAdj_3 at 100 ms, then sends only
    ''' when gbPwrOnLineAdjEnable is set and no exchange is running. Returns False after a failed
    ''' port open or an error, and True otherwise, including when nothing was sent.
    ''' </summary>
    Public Function Adj_OnLinePwrAdjComOp(ByVal iPwrAdjDat As Integer) As Boolean
        On Error GoTo Err_
        Dim byteTempH1, byteTempL1 As Byte
        Dim l, j As Integer
        Dim str As String
        giOnLineAdjPwr_LastAdjDat = iPwrAdjDat
        ' The timer is armed before the enable and busy checks, so it runs even when nothing is
        ' sent. Within this function only a successful exchange stops it.
        If Not frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled Then
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Interval = 100
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = True
        End If


        If gbPwrOnLineAdjEnable And Not gbOnLineAdjComming Then
            gbOnLineAdjComming = True
            frmAdj4816.chkAdj4816_11.Enabled = False
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = False
            str = "尝试通信..."
            HintComProcess(str)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
            DelayNms(100, 1)

            ' The port is reopened when it is closed or when giComBps is not &H1C200. OpenPort
            ' runs while giComBps holds &H1C200, and the old rate is restored afterwards. Unless
            ' that old rate was already &H1C200, the test is true again on every later call, so
            ' OpenPort runs before each send.
            If Not frmPcCom.comCommun.IsOpen Or Not giComBps = &H1C200 Then
                Dim iBps As Integer
                iBps = giComBps
                giComBps = &H1C200
                ' On a failed open, the old rate is restored, the busy flag cleared and both
                ' controls re-enabled before False is returned. This is the same cleanup as at the
                ' end of a normal exchange.
                If OpenPort() = False Then
                    str = "接收设定的串口数据:打开串口失败!"
                    HintComProcess(str)
                    frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
                    giComBps = iBps
                    gbOnLineAdjComming = False
                    frmAdj4816.chkAdj4816_11.Enabled = True
                    frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
                    Return False
                End If
                giComBps = iBps
            End If

            ' Frame layout: bytes 0..4 are fixed header values, 5 is the setting from
            ' cboAdj4816_OnLineAdj_MhzSet, 6 the column in packed decimal, 7 the value Mod 256, 8
            ' the level code and 9 the checksum.
            gbytComTx(&H0) = CType(&H3 * &H10 + &H6, Byte)
            gbytComTx(&H1) = &H63
            gbytComTx(&H2) = &H7
            gbytComTx(&H3) = &H25
            gbytComTx(&H4) = &H6
            ' An unselected MhzSet combo is forced to its first item, so byte 5 always has text to
            ' convert. Text that is not a number from 0 to 255 makes CType throw, and the error
            ' path runs.
            If frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = -1 Then
                frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = 0
            End If
            gbytComTx(&H5) = CType(frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.Text, Byte)
            ' Packed decimal: column 13 gives (1 * 16) + 3 = &H13, and column 66 gives &H66.
            gbytComTx(&H6) = CType(((giOnLineAdjPowerFreArr \ 10) * &H10) + (giOnLineAdjPowerFreArr Mod 10), Byte)
            ' Two columns are special-cased after packing: &H13 ORs &H60 into byte 5, and &H18
            ' replaces bytes 5 and 6 with &H39 and &H17. The tests run on the packed byte, so they
            ' match columns 13 and 18.
            If gbytComTx(&H6) = &H13 Then
                gbytComTx(&H5) = CType(gbytComTx(&H5) Or &H60, Byte)
            End If
            If gbytComTx(&H6) = &H18 Then
                gbytComTx(&H5) = &H39
                gbytComTx(&H6) = &H17
            End If
            ' VB applies * before Mod, so this is iPwrAdjDat Mod 256. Values from the callers stay
            ' within 0..255 and go out unchanged.
            gbytComTx(&H7) = CType(iPwrAdjDat Mod &H1 * &H100, Byte)
            ' Level code: 2 for "H", 1 for "M" and 0 for anything else, "L" included.
            If gstrOnLineAdjPowerHml = "H" Then
                gbytComTx(&H8) = &H2
            ElseIf gstrOnLineAdjPowerHml = "M" Then
                gbytComTx(&H8) = &H1
            Else
                gbytComTx(&H8) = &H0
            End If

            ' Checksum: &H5A plus bytes 0..8, taken Mod 256 by the same precedence as above. If
            ' bytes 0..8 sum to 500, the total is 590 and byte 9 is 590 Mod 256 = 78.
            j = (&H5 * &H10) + &HA
            For l = 0 To 8
                j += gbytComTx(l)
            Next
            gbytComTx(&H9) = CType(j Mod &H1 * &H100, Byte)

            ' The first two bytes of gbytComRx_Cmp get the same values as the first two frame
            ' bytes before the send.
            gbytComRx_Cmp(&H0) = &H3 * &H10 + &H6
            gbytComRx_Cmp(&H1) = &H63
            ' &H2 + 8 is 10, the number of frame bytes, 0..9.
            ComProtTxDat_RawData(&H2 + 8)
            ' Success clears the consecutive-failure count. Failure shows the count, increments
            ' it, and at 13 failures in a row unchecks chkAdj4816_11, which also makes
            ' Adj_SwiOnLinePwrAdjItem ignore further moves.
            If Origin_RxSetComDat(&H2, &H12C) Then
                str = "通信成功!"
                ' giOnLineAdjPwr_LastAdjDat was set to iPwrAdjDat on entry. The timer is therefore
                ' stopped unless another call stored a different value while this exchange was
                ' waiting.
                If giOnLineAdjPwr_LastAdjDat = iPwrAdjDat Then
                    frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False
                End If
                giOnLineAdjPwr_ComFailMaxCnt = 0
            Else
                str = "通信失败! " & giOnLineAdjPwr_ComFailMaxCnt
                giOnLineAdjPwr_ComFailMaxCnt += 1
                If giOnLineAdjPwr_ComFailMaxCnt > ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT Then
                    frmAdj4816.chkAdj4816_11.Checked = False
                    giOnLineAdjPwr_ComFailMaxCnt = 0
                End If
            End If
            ' The outcome text goes to the process hint and to two labels. lblAdj4816_OnLineAdj_1
            ' is the label that Adj_SwiOnLinePwrAdjItem blanks whenever the step changes.
            HintComProcess(str)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = str
            frmAdj4816.lblAdj4816_OnLineAdj_1.Text = str

            gbOnLineAdjComming = False
            frmAdj4816.chkAdj4816_11.Enabled = True
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        End If
        ' Also returned when the enable flag is off or an exchange is already running. In that
        ' case only the stored value and the timer were touched.
        Return True
Err_:
        ' The error path clears the busy flag and re-enables both controls, so a later call can
        ' send again. The timer, if armed, stays on.
        ShowErr("modAdj4816->Adj_OnLinePwrAdjComOp")
        gbOnLineAdjComming = False
        frmAdj4816.chkAdj4816_11.Enabled = True
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        Return False
    End Function

    ''' <summary>
    ''' One group of [ShowRange] (Pwr_H, Pwr_M, Pwr_L, Sql), as Adj_ShowRange writes it: all four INI
    ''' values of the group must be numeric, otherwise the group is skipped and its lists and range
    ''' stay as they were. Adj_ShowRange is given the lists' SelectedIndex rather than the INI strings.
    ''' </summary>
    Private Sub Adj4816FetchShowRange(ByVal strGrp As String, ByVal iIndex As Integer, ByVal cboLow0 As ComboBox, ByVal cboHigh0 As ComboBox, ByVal cboLow1 As ComboBox, ByVal cboHigh1 As ComboBox)
        Dim strLow0 As String = ReadIni("ShowRange", strGrp & "_Range_Low_0")
        Dim strHigh0 As String = ReadIni("ShowRange", strGrp & "_Range_High_0")
        Dim strLow1 As String = ReadIni("ShowRange", strGrp & "_Range_Low_1")
        Dim strHigh1 As String = ReadIni("ShowRange", strGrp & "_Range_High_1")
        If (IsNumeric(strLow0)) And (IsNumeric(strHigh0)) And (IsNumeric(strLow1)) And (IsNumeric(strHigh1)) Then
            ' An INI number outside a combo's range makes SelectedIndex throw. This Sub has no
            ' handler, so the exception reaches ErrorHandler in Adj4816FetchConfig and ends the
            ' load. A stored -1 is accepted and hides every row of the group, because no index
            ' 0..66 lies in a -1..-1 range.
            cboLow0.SelectedIndex = CInt(strLow0)
            cboHigh0.SelectedIndex = CInt(strHigh0)
            cboLow1.SelectedIndex = CInt(strLow1)
            cboHigh1.SelectedIndex = CInt(strHigh1)
            Adj_ShowRange(iIndex, cboLow0.SelectedIndex, cboHigh0.SelectedIndex, cboLow1.SelectedIndex, cboHigh1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the rows of one 67-row group and saves one range bound to the INI. iIndex
    ''' picks the group (&amp;HDA02/03/0C/0D high power, &amp;HDA04/05/0E/0F middle,
    ''' &amp;HDA06/07/10/11 low, &amp;HDA08/09/12/13 squelch) and which of its four [ShowRange] keys
    ''' is written. Returns True, or after ShowErr the default False.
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

        ' A row is visible when it lies in either inclusive range. Ranges 0..9 and 20..29 show
        ' rows 0-9 and 20-29 and hide the other 47, and a range whose first index is above its
        ' last shows nothing.
        If iIndex = &HDA02 Or iIndex = &HDA03 Or iIndex = &HDA0C Or iIndex = &HDA0D Then
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
                    cboPwrH_ShowRange(iLen).Visible = True
                    lblPwrH_ShowRange(iLen).Visible = True
                Else
                    cboPwrH_ShowRange(iLen).Visible = False
                    lblPwrH_ShowRange(iLen).Visible = False
                End If
            Next
            ' Only the key matching iIndex is written: &HDA02 saves iSelFir0 as Low_0, &HDA03
            ' iSelLast0 as High_0, &HDA0C iSelFir1 as Low_1 and &HDA0D iSelLast1 as High_1. The
            ' other three arguments still drive visibility but are not saved by this call.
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
            ' The squelch group shows or hides the wide and narrow combos together, with one
            ' shared label per row.
            For iLen = 0 To 66
                If (iSelFir0 <= iLen And iLen <= iSelLast0) Or (iSelFir1 <= iLen And iLen <= iSelLast1) Then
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
Err_:
        ShowErr("20240412_095710")
    End Function

    ''' <summary>
    ''' Reads the adjustment data from the radio, choosing the routine by gstrMcuSort. "01A" and
    ''' "LYCG003" each call their own routine; any other value sets the gbRd_4816_* flags and calls
    ''' RwComReadFlash. Returns that routine's result, or False after ShowErr.
    ''' </summary>
    Public Function Adj_ReadAdjParaOp() As Boolean
        On Error GoTo Err_
        Dim bRet As Boolean = False
        If gstrMcuSort = "01A" Then
            bRet = Modu01AUpdate_RdAdjCfg()
        ElseIf gstrMcuSort = "LYCG003" Then
            bRet = ModuJalnovexComOp_AdjRead()
        Else
            ' These flags choose what RwComReadFlash reads: APP, ADJMODE, SETMODE and CHINFO on,
            ' DATTEMP off. Both PocCfg flags are reset first. The read flag is set again only when
            ' gbPocAccountShow is True, which also shows grbGw3650_6 on frmGw3650.
            gbRd_4816_APP = True
            gbRd_4816_ADJMODE = True
            gbRd_4816_SETMODE = True
            gbRd_4816_DATTEMP = False
            gbRd_4816_CHINFO = True
            gbRd_PocCfg = False
            gbWr_PocCfg = False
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
    ''' <summary>
    ''' Writes the adjustment data back. ChannelNoRxFeDefFf runs first on every path, then the
    ''' routine is chosen by gstrMcuSort as in Adj_ReadAdjParaOp. Returns that routine's result, or
    ''' False after ShowErr.
    ''' </summary>
    Public Function Adj_WriteAdjParaOp() As Boolean
        On Error GoTo Err_
        Dim bRet As Boolean = False
        ChannelNoRxFeDefFf()

        If gstrMcuSort = "01A" Then
            bRet = Modu01AUpdate_WrAdjCfg()
        ElseIf gstrMcuSort = "LYCG003" Then
            bRet = ModuJalnovexComOp_AdjWrite()
        Else
            gbWr_4816_APP = True
            ' On the generic path the two check boxes set the scope: chkAdj4816_0 turns on the
            ' ADJMODE write, and chkAdj4816_1 turns on both SETMODE and CHINFO. APP is always
            ' written. These are the boxes that InitAdj4816Face presets in adjust-only mode.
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
            ' gbComStatus is updated only on this path. The 01A and LYCG003 branches leave it
            ' unchanged here.
            gbComStatus = bRet
        End If

        Return bRet

Err_:
        ShowErr("modAdj4816->Adj_WriteAdjParaOp")
        Return False
    End Function
End Module
