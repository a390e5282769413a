' Fills the captions of the 4816 calibration form, and three buttons on the radio-info form, with
' localized strings looked up by numeric key in StringTable.Texts, and returns True when every
' assignment succeeds. Most of the work is flat assignments, but a few branches reshape the form.
' Channel-parameter flags pick the tab captions, decide whether the tab control is shifted
' off-screen and which tab pages are detached. A device model and sub-type test swaps one caption
' key, and an INI setting drives two checkboxes. The shared CalibrationFlag9 lets the page removal
' run only while it is False, and any runtime error diverts to a handler that reports it and
' returns False; with Option Compare Text, string equality tests in this file ignore letter case.
Option Compare Text

Partial Module Adj4816FormText
    ''' <summary>
    ''' 初始化校准4816面板
    ''' </summary>
    Public Function ApplyAdj4816Text() As Boolean
        ' Any runtime error from here on, such as indexing a tab page that is no longer present,
        ' jumps to ErrHandler; assignments already made stay in effect and the rest are skipped.
        On Error GoTo ErrHandler
        ' Keys are reused across controls so related captions match; for example key 2869 names
        ' the first page of tcAdj4816_5, two labels and the gbAdj4816_OnLineAdj_0 group box
        ' further down.
        frmAdj4816.Text = StringTable.Texts(2500)
        ' These two captions are provisional: the channel-parameter branch further down replaces
        ' or detaches them in its last two layouts, but not when the first layout applies or
        ' CalibrationFlag9 is already True.
        frmAdj4816.tcAdj4816_3.TabPages(0).Text = StringTable.Texts(2860)
        frmAdj4816.tcAdj4816_3.TabPages(1).Text = StringTable.Texts(2861)
        ' Page index n of tcAdj4816_4 gets key 2862 + n, so page 0 takes 2862 and page 6 takes
        ' 2868.
        frmAdj4816.tcAdj4816_4.TabPages(0).Text = StringTable.Texts(2862)
        frmAdj4816.tcAdj4816_4.TabPages(1).Text = StringTable.Texts(2863)
        frmAdj4816.tcAdj4816_4.TabPages(2).Text = StringTable.Texts(2864)
        frmAdj4816.tcAdj4816_4.TabPages(3).Text = StringTable.Texts(2865)
        frmAdj4816.tcAdj4816_4.TabPages(4).Text = StringTable.Texts(2866)
        frmAdj4816.tcAdj4816_4.TabPages(5).Text = StringTable.Texts(2867)
        frmAdj4816.tcAdj4816_4.TabPages(6).Text = StringTable.Texts(2868)
        ' Same pattern for tcAdj4816_5, page n getting key 2869 + n; those three keys are repeated
        ' on the matching labels and group boxes below.
        frmAdj4816.tcAdj4816_5.TabPages(0).Text = StringTable.Texts(2869)
        frmAdj4816.tcAdj4816_5.TabPages(1).Text = StringTable.Texts(2870)
        frmAdj4816.tcAdj4816_5.TabPages(2).Text = StringTable.Texts(2871)
        frmAdj4816.Label176.Text = StringTable.Texts(2869)
        frmAdj4816.lblAdj4819_PwrAllSet_1.Text = StringTable.Texts(2869)
        frmAdj4816.Label669.Text = StringTable.Texts(2870)
        frmAdj4816.lblAdj4819_PwrAllSet_3.Text = StringTable.Texts(2870)
        frmAdj4816.Label743.Text = StringTable.Texts(2871)
        frmAdj4816.lblAdj4819_PwrAllSet_5.Text = StringTable.Texts(2871)
        ' Labels with the same role in each of the three sections share one key, so 2873 and 2876
        ' each appear three times.
        frmAdj4816.lblAdj4819_PwrAllSet_0.Text = StringTable.Texts(2873)
        frmAdj4816.lblAdj4819_PwrAllSet_2.Text = StringTable.Texts(2873)
        frmAdj4816.lblAdj4819_PwrAllSet_4.Text = StringTable.Texts(2873)
        frmAdj4816.btnAdj4819_PwrAllSet_0.Text = StringTable.Texts(2876)
        frmAdj4816.btnAdj4819_PwrAllSet_1.Text = StringTable.Texts(2876)
        frmAdj4816.btnAdj4819_PwrAllSet_2.Text = StringTable.Texts(2876)
        ' Compound captions join a section key and a suffix key with a single space, e.g.
        ' Texts(2869) & " " & Texts(2874) yields the section name, a space, then the suffix text.
        frmAdj4816.Label486.Text = StringTable.Texts(2869) & " " & StringTable.Texts(2874)
        frmAdj4816.Label128.Text = StringTable.Texts(2869) & " " & StringTable.Texts(2875)
        frmAdj4816.Label501.Text = StringTable.Texts(2870) & " " & StringTable.Texts(2874)
        frmAdj4816.Label129.Text = StringTable.Texts(2870) & " " & StringTable.Texts(2875)
        frmAdj4816.Label502.Text = StringTable.Texts(2871) & " " & StringTable.Texts(2874)
        frmAdj4816.Label167.Text = StringTable.Texts(2871) & " " & StringTable.Texts(2875)
        frmAdj4816.chkAdj4816_11.Text = StringTable.Texts(2872)
        frmAdj4816.gbAdj4816_OnLineAdj_0.Text = StringTable.Texts(2869)
        frmAdj4816.gbAdj4816_OnLineAdj_1.Text = StringTable.Texts(2870)
        frmAdj4816.gbAdj4816_OnLineAdj_2.Text = StringTable.Texts(2871)
        frmAdj4816.Label500.Text = StringTable.Texts(2877)
        frmAdj4816.GroupBox3.Text = StringTable.Texts(2863)
        ' Keys 638 and 637 go in pairs down this block; the higher-numbered label of each pair
        ' gets 638 and the lower one 637.
        frmAdj4816.Label385.Text = StringTable.Texts(638)
        frmAdj4816.Label384.Text = StringTable.Texts(637)
        frmAdj4816.Label445.Text = StringTable.Texts(638)
        frmAdj4816.Label444.Text = StringTable.Texts(637)
        frmAdj4816.Label433.Text = StringTable.Texts(638)
        frmAdj4816.Label432.Text = StringTable.Texts(637)
        frmAdj4816.Label421.Text = StringTable.Texts(638)
        frmAdj4816.Label420.Text = StringTable.Texts(637)
        frmAdj4816.Label419.Text = StringTable.Texts(638)
        frmAdj4816.Label418.Text = StringTable.Texts(637)
        frmAdj4816.Label417.Text = StringTable.Texts(638)
        frmAdj4816.Label416.Text = StringTable.Texts(637)
        frmAdj4816.Label373.Text = StringTable.Texts(638)
        frmAdj4816.Label372.Text = StringTable.Texts(637)
        ' Same space-joined pattern as above, built on key 2863, which also captions GroupBox3 and
        ' the second page of tcAdj4816_4.
        frmAdj4816.Label503.Text = StringTable.Texts(2863) & " " & StringTable.Texts(2874)
        frmAdj4816.Label168.Text = StringTable.Texts(2863) & " " & StringTable.Texts(2875)
        frmAdj4816.GroupBox8.Text = StringTable.Texts(2878)
        frmAdj4816.Label356.Text = StringTable.Texts(2879)
        frmAdj4816.Label358.Text = StringTable.Texts(2880)
        frmAdj4816.Label357.Text = StringTable.Texts(2881)
        frmAdj4816.Label355.Text = StringTable.Texts(2882)
        frmAdj4816.Label354.Text = StringTable.Texts(2883)
        frmAdj4816.Label353.Text = StringTable.Texts(2884)
        ' The SqlAllSet controls reuse shared keys: 329 for these buttons, 2873 for the lead
        ' label, 638/637 for the pair and 2876 for the set buttons.
        frmAdj4816.btnAdj4819_SqlAllSet_2.Text = StringTable.Texts(329)
        frmAdj4816.lblAdj4819_SqlAllSet_0.Text = StringTable.Texts(2873)
        frmAdj4816.lblAdj4819_SqlAllSet_1.Text = StringTable.Texts(638)
        frmAdj4816.lblAdj4819_SqlAllSet_2.Text = StringTable.Texts(637)
        frmAdj4816.btnAdj4819_SqlAllSet_0.Text = StringTable.Texts(2876)
        frmAdj4816.btnAdj4819_SqlAllSet_1.Text = StringTable.Texts(2876)
        frmAdj4816.GroupBox1.Text = StringTable.Texts(2864)
        frmAdj4816.Label21.Text = StringTable.Texts(2873)
        ' Unlike the compound labels above, this one concatenates its two keys with no separating
        ' space.
        frmAdj4816.Label22.Text = StringTable.Texts(2864) & StringTable.Texts(2630)
        frmAdj4816.btnAdj4819_RxTuneAllSet.Text = StringTable.Texts(2876)
        ' From here to gbAdj4816_14 each group box is followed by its own labels, with keys rising
        ' by one per assignment from 2885 to 2914.
        frmAdj4816.gbAdj4816_10.Text = StringTable.Texts(2885)
        frmAdj4816.lblAdjMode_800.Text = StringTable.Texts(2886)
        frmAdj4816.Label472.Text = StringTable.Texts(2887)
        frmAdj4816.lblAdjMode_801.Text = StringTable.Texts(2888)
        frmAdj4816.lblAdjMode_802.Text = StringTable.Texts(2889)
        frmAdj4816.lblAdjMode_803.Text = StringTable.Texts(2890)
        frmAdj4816.lblAdjMode_804.Text = StringTable.Texts(2891)
        frmAdj4816.lblAdjMode_865.Text = StringTable.Texts(2892)
        frmAdj4816.gbAdj4816_11.Text = StringTable.Texts(2893)
        frmAdj4816.lblAdjMode_RxVol_Wide_Gain1.Text = StringTable.Texts(2894)
        frmAdj4816.lblAdjMode_806.Text = StringTable.Texts(2895)
        frmAdj4816.lblAdjMode_807.Text = StringTable.Texts(2896)
        frmAdj4816.Label484.Text = StringTable.Texts(2897)
        frmAdj4816.lblAdjMode_808.Text = StringTable.Texts(2898)
        frmAdj4816.lblAdjMode_RxVol_Narrow_Gain1.Text = StringTable.Texts(2899)
        frmAdj4816.lblAdjMode_810.Text = StringTable.Texts(2900)
        frmAdj4816.lblAdjMode_811.Text = StringTable.Texts(2901)
        frmAdj4816.Label483.Text = StringTable.Texts(2902)
        frmAdj4816.lblAdjMode_812.Text = StringTable.Texts(2903)
        frmAdj4816.lblAdjMode_813.Text = StringTable.Texts(2904)
        frmAdj4816.gbAdj4816_12.Text = StringTable.Texts(2905)
        frmAdj4816.lblAdjMode_820.Text = StringTable.Texts(2906)
        frmAdj4816.lblAdjMode_821.Text = StringTable.Texts(2907)
        frmAdj4816.lblAdjMode_822.Text = StringTable.Texts(2908)
        frmAdj4816.lblAdjMode_823.Text = StringTable.Texts(2909)
        frmAdj4816.gbAdj4816_13.Text = StringTable.Texts(2910)
        frmAdj4816.lblAdjMode_824.Text = StringTable.Texts(2911)
        frmAdj4816.GroupBox7.Text = StringTable.Texts(2912)
        frmAdj4816.Label58.Text = StringTable.Texts(2913)
        frmAdj4816.gbAdj4816_14.Text = StringTable.Texts(2914)
        frmAdj4816.lblAdjMode_847.Text = StringTable.Texts(638)
        frmAdj4816.lblAdjMode_848.Text = StringTable.Texts(637)
        ' The six buttons are assigned out of name order, but all receive the same key, so the
        ' order has no effect.
        frmAdj4816.btnAdj4819_SqlAllSet_6.Text = StringTable.Texts(329)
        frmAdj4816.btnAdj4819_SqlAllSet_5.Text = StringTable.Texts(329)
        frmAdj4816.btnAdj4819_SqlAllSet_7.Text = StringTable.Texts(329)
        frmAdj4816.btnAdj4819_SqlAllSet_4.Text = StringTable.Texts(329)
        frmAdj4816.btnAdj4819_SqlAllSet_8.Text = StringTable.Texts(329)
        frmAdj4816.btnAdj4819_SqlAllSet_3.Text = StringTable.Texts(329)
        ' Step labels are built as a number, a space and key 465, e.g. "3 " & Texts(465); in this
        ' first run the 0 label, lblAdjMode_846, comes after 10.
        frmAdj4816.lblAdjMode_836.Text = "1 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_837.Text = "2 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_838.Text = "3 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_839.Text = "4 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_840.Text = "5 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_841.Text = "6 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_842.Text = "7 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_843.Text = "8 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_844.Text = "9 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_845.Text = "10 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_846.Text = "0 " & StringTable.Texts(465)
        ' The next two runs count from 0: lblAdjMode_814 to 819 cover 0 to 5 and lblAdjMode_825 to
        ' 835 cover 0 to 10.
        frmAdj4816.lblAdjMode_814.Text = "0 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_815.Text = "1 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_816.Text = "2 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_817.Text = "3 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_818.Text = "4 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_819.Text = "5 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_825.Text = "0 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_826.Text = "1 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_827.Text = "2 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_828.Text = "3 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_829.Text = "4 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_830.Text = "5 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_831.Text = "6 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_832.Text = "7 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_833.Text = "8 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_834.Text = "9 " & StringTable.Texts(465)
        frmAdj4816.lblAdjMode_835.Text = "10 " & StringTable.Texts(465)
        ' This last run covers 1 to 10 only, with no 0 label, across labels whose names are not in
        ' numeric order.
        frmAdj4816.Label105.Text = "1 " & StringTable.Texts(465)
        frmAdj4816.Label89.Text = "2 " & StringTable.Texts(465)
        frmAdj4816.Label90.Text = "3 " & StringTable.Texts(465)
        frmAdj4816.Label91.Text = "4 " & StringTable.Texts(465)
        frmAdj4816.Label92.Text = "5 " & StringTable.Texts(465)
        frmAdj4816.Label455.Text = "6 " & StringTable.Texts(465)
        frmAdj4816.Label93.Text = "7 " & StringTable.Texts(465)
        frmAdj4816.Label106.Text = "8 " & StringTable.Texts(465)
        frmAdj4816.Label326.Text = "9 " & StringTable.Texts(465)
        frmAdj4816.Label337.Text = "10 " & StringTable.Texts(465)
        ' These captions belong to frmRadioInfo, so calling this method also relabels that form,
        ' not only frmAdj4816.
        frmRadioInfo.btnDownloadNewVer.Text = StringTable.Texts(2915)
        frmRadioInfo.btnRadioInfo_4.Text = StringTable.Texts(2916)
        frmRadioInfo.btnRadioInfo_5.Text = StringTable.Texts(2917)
        ' Exactly one of three layouts is applied: model "LYCG003" with EnableRowDelete off,
        ' EnableRowDelete on, or everything else. Under Option Compare Text a model code differing
        ' only in case, such as "lycg003", also takes the first path.
        If ChannelParameters.ModelCode = "LYCG003" _
            AndAlso ChannelParameters.EnableRowDelete = False Then
            ' Moving the tab control 32 pixels above its parent's top edge pushes its tab strip
            ' out of view; nothing in this method moves it back, so the offset persists across
            ' later calls.
            frmAdj4816.tcAdj4816_3.Top = -32 '不显示主副机的选择项
        ElseIf ChannelParameters.EnableRowDelete = True Then '单机Or带主副机的镜像
            ' The flag lets the rename-and-remove block run only while it is False; removing pages
            ' a second time would shift the indexes used below and raise an error that lands in
            ' ErrHandler.
            If CalibrationFlag9 = False Then
                frmAdj4816.tcAdj4816_3.TabPages(0).Text = StringTable.Texts(2705)
                If ChannelParameters.EnableRowMove = True Then '主副机
                    frmAdj4816.tcAdj4816_3.TabPages(1).Text = StringTable.Texts(2706)
                    ' Page 3 of tcAdj4816_0 is captioned before pages 0 to 2 are detached; once
                    ' they are gone it moves to index 0.
                    frmAdj4816.tcAdj4816_0.TabPages(3).Text = StringTable.Texts(2706)
                    ' Setting Parent to Nothing removes a page from TabPages, so pages go from the
                    ' highest index down: 2, 1, then 0 keeps each remaining index on the intended
                    ' page, whereas removing 0 first would make index 1 refer to the former page
                    ' 2.
                    frmAdj4816.tcAdj4816_0.TabPages(2).Parent = Nothing '隐藏低频的设置标签
                    frmAdj4816.tcAdj4816_0.TabPages(1).Parent = Nothing '隐藏高频的设置标签
                    frmAdj4816.tcAdj4816_0.TabPages(0).Parent = Nothing
                Else '单机
                    ' Only the second page of tcAdj4816_3 is detached here; tcAdj4816_0 keeps all
                    ' its pages in this case.
                    frmAdj4816.tcAdj4816_3.TabPages(1).Parent = Nothing
                End If
                ' Set after the pages are gone, so any later call skips the block and the
                ' tcAdj4816_3 captions keep the values from the top of the method.
                CalibrationFlag9 = True
            End If
        Else
            ' Fallback layout: both tcAdj4816_3 tabs and the first four tcAdj4816_0 pages are
            ' captioned, nothing is detached, and CalibrationFlag9 is left unchanged.
            frmAdj4816.tcAdj4816_3.TabPages(0).Text = StringTable.Texts(2700)
            frmAdj4816.tcAdj4816_3.TabPages(1).Text = StringTable.Texts(2701)
            ' ForeColor is set only here, on the first page, so the other layouts keep whatever
            ' color the tabs already had.
            frmAdj4816.tcAdj4816_3.TabPages(0).ForeColor = Color.Blue
            frmAdj4816.tcAdj4816_0.TabPages(0).Text = StringTable.Texts(2501)
            frmAdj4816.tcAdj4816_0.TabPages(1).Text = StringTable.Texts(2502)
            frmAdj4816.tcAdj4816_0.TabPages(2).Text = StringTable.Texts(1825)
            frmAdj4816.tcAdj4816_0.TabPages(3).Text = StringTable.Texts(2503)
        End If
        ' This caption matches lblAdjMode_100 to 104 below, which take the same key.
        frmAdj4816.tcAdj4816_1.TabPages(0).Text = StringTable.Texts(2504)
        ' The mask keeps only the high nibble of SubType, so &H1A gives &H10 and matches while
        ' &H2A gives &H20 and does not; And on two Booleans evaluates both sides. The same test is
        ' repeated below and both must agree so the tab and its labels use the same key.
        If DeviceId.ModelType = &H72 And (DeviceId.SubType And &HF0) = &H10 Then
            '9200，灌蓄校准
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = StringTable.Texts(2499)
        Else
            frmAdj4816.tcAdj4816_1.TabPages(1).Text = StringTable.Texts(2505)
        End If
        ' Third page caption matches lblAdjMode_110 to 114 below.
        frmAdj4816.tcAdj4816_1.TabPages(2).Text = StringTable.Texts(2506)
        frmAdj4816.chkAdj4816_0.Text = StringTable.Texts(2507)
        frmAdj4816.chkAdj4816_1.Text = StringTable.Texts(2508)
        frmAdj4816.btnAdj4816_0.Text = StringTable.Texts(2509)
        frmAdj4816.btnAdj4816_1.Text = StringTable.Texts(2510)
        frmAdj4816.btnAdj4816_11.Text = StringTable.Texts(2535)
        frmAdj4816.btnAdj4816_12.Text = StringTable.Texts(2536)
        frmAdj4816.btnAdj4816_13.Text = StringTable.Texts(2537)
        frmAdj4816.tcAdj4816_2.TabPages(0).Text = StringTable.Texts(2511)
        frmAdj4816.tcAdj4816_2.TabPages(1).Text = StringTable.Texts(2512)
        frmAdj4816.tcAdj4816_2.TabPages(2).Text = StringTable.Texts(2513)
        frmAdj4816.lblAdjMode_100.Text = StringTable.Texts(2504)
        frmAdj4816.lblAdjMode_101.Text = StringTable.Texts(2504)
        frmAdj4816.lblAdjMode_102.Text = StringTable.Texts(2504)
        frmAdj4816.lblAdjMode_103.Text = StringTable.Texts(2504)
        frmAdj4816.lblAdjMode_104.Text = StringTable.Texts(2504)
        ' Same model and sub-type test as above; it picks key 2499 or 2505 for all five labels
        ' lblAdjMode_105 to 109 at once.
        If DeviceId.ModelType = &H72 And (DeviceId.SubType And &HF0) = &H10 Then
            '9200，灌蓄校准
            frmAdj4816.lblAdjMode_105.Text = StringTable.Texts(2499)
            frmAdj4816.lblAdjMode_106.Text = StringTable.Texts(2499)
            frmAdj4816.lblAdjMode_107.Text = StringTable.Texts(2499)
            frmAdj4816.lblAdjMode_108.Text = StringTable.Texts(2499)
            frmAdj4816.lblAdjMode_109.Text = StringTable.Texts(2499)
        Else
            frmAdj4816.lblAdjMode_105.Text = StringTable.Texts(2505)
            frmAdj4816.lblAdjMode_106.Text = StringTable.Texts(2505)
            frmAdj4816.lblAdjMode_107.Text = StringTable.Texts(2505)
            frmAdj4816.lblAdjMode_108.Text = StringTable.Texts(2505)
            frmAdj4816.lblAdjMode_109.Text = StringTable.Texts(2505)
        End If
        frmAdj4816.lblAdjMode_110.Text = StringTable.Texts(2506)
        frmAdj4816.lblAdjMode_111.Text = StringTable.Texts(2506)
        frmAdj4816.lblAdjMode_112.Text = StringTable.Texts(2506)
        frmAdj4816.lblAdjMode_113.Text = StringTable.Texts(2506)
        frmAdj4816.lblAdjMode_114.Text = StringTable.Texts(2506)
        ' Labels 200 to 209 alternate keys 2514 and 2515 and labels 210 to 219 alternate 2516 and
        ' 2517, even-numbered names getting the first key of each pair.
        frmAdj4816.lblAdjMode_200.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_201.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_202.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_203.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_204.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_205.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_206.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_207.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_208.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_209.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_210.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_211.Text = StringTable.Texts(2517)
        frmAdj4816.lblAdjMode_212.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_213.Text = StringTable.Texts(2517)
        frmAdj4816.lblAdjMode_214.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_215.Text = StringTable.Texts(2517)
        frmAdj4816.lblAdjMode_216.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_217.Text = StringTable.Texts(2517)
        frmAdj4816.lblAdjMode_218.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_219.Text = StringTable.Texts(2517)
        frmAdj4816.gbAdj4816_0.Text = StringTable.Texts(2518)
        frmAdj4816.gbAdj4816_1.Text = StringTable.Texts(2519)
        ' The same four keys once each, in order 2514 to 2517; they reappear later on the wideband
        ' and narrowband signal and noise labels.
        frmAdj4816.lblAdjMode_300.Text = StringTable.Texts(2514)
        frmAdj4816.lblAdjMode_301.Text = StringTable.Texts(2515)
        frmAdj4816.lblAdjMode_302.Text = StringTable.Texts(2516)
        frmAdj4816.lblAdjMode_303.Text = StringTable.Texts(2517)
        ' These step labels put the number directly before key 2520 with no space, e.g. "3" &
        ' Texts(2520), unlike the key 465 labels above, which include one.
        frmAdj4816.lblAdjMode_400.Text = "0" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_401.Text = "1" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_402.Text = "2" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_403.Text = "3" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_404.Text = "4" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_405.Text = "5" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_406.Text = "6" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_407.Text = "7" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_408.Text = "8" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_409.Text = "9" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_410.Text = "10" & StringTable.Texts(2520)
        ' Second run of the same 0 to 10 pattern, for the lblAdjMode_500 series.
        frmAdj4816.lblAdjMode_500.Text = "0" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_501.Text = "1" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_502.Text = "2" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_503.Text = "3" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_504.Text = "4" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_505.Text = "5" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_506.Text = "6" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_507.Text = "7" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_508.Text = "8" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_509.Text = "9" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_510.Text = "10" & StringTable.Texts(2520)
        frmAdj4816.lblAdjMode_600.Text = StringTable.Texts(2521)
        frmAdj4816.chkAdj4816_2.Text = StringTable.Texts(2522)
        frmAdj4816.chkAdj4816_3.Text = StringTable.Texts(2523)
        frmAdj4816.chkAdj4816_4.Text = StringTable.Texts(2524)
        frmAdj4816.chkAdj4816_5.Text = StringTable.Texts(2525)
        frmAdj4816.chkAdj4816_6.Text = StringTable.Texts(2526)
        frmAdj4816.gbMemory_0.Text = StringTable.Texts(2527)
        ' Button keys are not in name order: btnAdj4816_5 gets 2533 and btnAdj4816_9 gets 2534,
        ' placed between btnAdj4816_6 (2528) and btnAdj4816_7 (2529).
        frmAdj4816.btnAdj4816_6.Text = StringTable.Texts(2528)
        frmAdj4816.btnAdj4816_5.Text = StringTable.Texts(2533)
        frmAdj4816.btnAdj4816_9.Text = StringTable.Texts(2534)
        frmAdj4816.btnAdj4816_7.Text = StringTable.Texts(2529)
        frmAdj4816.btnAdj4816_8.Text = StringTable.Texts(2530)
        frmAdj4816.btnAdj4816_14.Text = StringTable.Texts(2538)
        ' Font radio buttons take keys 2561 to 2566, alternating the Chs and Cht variants at sizes
        ' 16, 14 and 24.
        frmAdj4816.radSs_ZiMo_0.Text = StringTable.Texts(2531)
        frmAdj4816.radSs_ZiMo_1.Text = StringTable.Texts(2532)
        frmAdj4816.radSs_ChsFont_16.Text = StringTable.Texts(2561)
        frmAdj4816.radSs_ChtFont_16.Text = StringTable.Texts(2562)
        frmAdj4816.radSs_ChsFont_14.Text = StringTable.Texts(2563)
        frmAdj4816.radSs_ChtFont_14.Text = StringTable.Texts(2564)
        frmAdj4816.radSs_ChsFont_24.Text = StringTable.Texts(2565)
        frmAdj4816.radSs_ChtFont_24.Text = StringTable.Texts(2566)
        ' Keys 1815 to 1830 are used here except 1825, which captions only the third page of
        ' tcAdj4816_0 in the fallback layout.
        frmAdj4816.gbAdj4816_2.Text = StringTable.Texts(1815)
        frmAdj4816.gbAdj4816_3.Text = StringTable.Texts(1816)
        frmAdj4816.gbAdj4816_4.Text = StringTable.Texts(1817)
        frmAdj4816.chkAdj4816_7.Text = StringTable.Texts(1818)
        frmAdj4816.chkAdj4816_8.Text = StringTable.Texts(1821)
        frmAdj4816.chkAdj4816_9.Text = StringTable.Texts(1823)
        frmAdj4816.lblAdjMode_700.Text = StringTable.Texts(1819)
        frmAdj4816.lblAdjMode_701.Text = StringTable.Texts(1820)
        frmAdj4816.lblAdjMode_702.Text = StringTable.Texts(1822)
        frmAdj4816.lblAdjMode_703.Text = StringTable.Texts(1824)
        frmAdj4816.lblAdjMode_704.Text = StringTable.Texts(1826)
        frmAdj4816.lblAdjMode_705.Text = StringTable.Texts(1827)
        frmAdj4816.lblAdjMode_706.Text = StringTable.Texts(1828)
        frmAdj4816.lblAdjMode_707.Text = StringTable.Texts(1829)
        frmAdj4816.lblAdjMode_708.Text = StringTable.Texts(1830)
        '一键校准大功率
        frmAdj4816.gbHighPwrAllSet.Text = StringTable.Texts(2625) '大功率
        ' Each one-key calibration group reuses 2628, 2629 and 2630 for its start, end and
        ' set-value labels, with its own keys for the group box and button.
        frmAdj4816.lblHighPwrStartFre.Text = StringTable.Texts(2628)
        frmAdj4816.lblHighPwrEndFre.Text = StringTable.Texts(2629)
        frmAdj4816.lblHighPwrSetValue.Text = StringTable.Texts(2630)
        frmAdj4816.btnAdj4816_15.Text = StringTable.Texts(2631)
        '一键校准中功率
        frmAdj4816.gbMidPwrAllSet.Text = StringTable.Texts(2626) '中功率（大功率*0.2瓦）
        frmAdj4816.lblMidPwrStartFre.Text = StringTable.Texts(2628)
        frmAdj4816.lblMidPwrEndFre.Text = StringTable.Texts(2629)
        frmAdj4816.lblMidPwrSetValue.Text = StringTable.Texts(2630)
        ' Button keys 2631, 2632 and 2633 follow the high, mid and low power groups in order.
        frmAdj4816.btnAdj4816_16.Text = StringTable.Texts(2632)
        '一键校准小功率
        frmAdj4816.gbLowPwrAllSet.Text = StringTable.Texts(2627) '小功率（小于0.2瓦）
        frmAdj4816.lblLowPwrStartFre.Text = StringTable.Texts(2628)
        frmAdj4816.lblLowPwrEndFre.Text = StringTable.Texts(2629)
        frmAdj4816.lblLowPwrSetValue.Text = StringTable.Texts(2630)
        frmAdj4816.btnAdj4816_17.Text = StringTable.Texts(2633)
        '一键校准宽带
        frmAdj4816.gbWideAllSet.Text = StringTable.Texts(2634)
        frmAdj4816.lblWideStartFre.Text = StringTable.Texts(2628)
        frmAdj4816.lblWideEndFre.Text = StringTable.Texts(2629)
        ' Wideband signal and noise labels reuse 2514/2515 and narrowband ones reuse 2516/2517,
        ' matching the alternating lblAdjMode_200 series.
        frmAdj4816.lblWideSig.Text = StringTable.Texts(2514)
        frmAdj4816.lblWideNoise.Text = StringTable.Texts(2515)
        frmAdj4816.btnAdj4816_18.Text = StringTable.Texts(2635)
        '一键校准窄带
        frmAdj4816.gbNarrowAllSet.Text = StringTable.Texts(2636)
        frmAdj4816.lblNarrowStartFre.Text = StringTable.Texts(2628)
        frmAdj4816.lblNarrowEndFre.Text = StringTable.Texts(2629)
        frmAdj4816.lblNarrowSig.Text = StringTable.Texts(2516)
        frmAdj4816.lblNarrowNoise.Text = StringTable.Texts(2517)
        frmAdj4816.btnAdj4816_19.Text = StringTable.Texts(2637)
        ' Checkbox states are touched only when EnableChannelLoad is set; otherwise both keep
        ' their current Checked values.
        If ChannelParameters.EnableChannelLoad Then '镜像校准
            ' When set, chkAdj4816_0 is always checked, and chkAdj4816_1 is unchecked only if the
            ' AdjModeNoWrCh key under Soft_Cfg reads "True".
            frmAdj4816.chkAdj4816_0.Checked = True
            ' The comparison is case-insensitive under Option Compare Text, so "true" or "TRUE"
            ' also unchecks the box; any other returned value checks it.
            If IniFile.ReadIniValue("Soft_Cfg", "AdjModeNoWrCh") = "True" Then
                frmAdj4816.chkAdj4816_1.Checked = False
            Else
                frmAdj4816.chkAdj4816_1.Checked = True
            End If

        End If

        ' Returning here keeps a successful run from falling through into ErrHandler.
        Return True
ErrHandler:
        ' The error is shown through ErrorHint with this location string; the caller learns of the
        ' failure only through the False result.
        ErrorHint.ShowErrorHint("modAdj4816->InitAdj4816Face")
        Return False
    End Function
End Module
