Public Class frmGw3650

    Private Sub frmGw3650_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values Gw3650InitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modGw3650.Gw3650InitOp()

        modMultiMain.ProgramOptMask_Dec()
    End Sub

    Private Sub btnGw3650_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGw3650_0.Click, btnGw3650_1.Click, btnGw3650_3.Click
        FrmGw3650_Btn_Op(CInt(CType(sender, Button).Tag))
    End Sub

    ' modRwCom shows the read/write status in lblGw3650_6 and restarts this timer; it clears it.
    Private Sub tmrShowComTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShowComTime.Tick
        tmrShowComTime.Enabled = False
        lblGw3650_6.Text = ""
    End Sub

    ''' <summary>
    ''' The option lists: each writes its list index into the set-mode byte Gw3650FetchConfig reads.
    ''' </summary>
    Private Sub cboGw3650_Para_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGw3650_Para_0.SelectedIndexChanged, cboGw3650_Para_1.SelectedIndexChanged, cboGw3650_Para_2.SelectedIndexChanged, cboGw3650_Para_3.SelectedIndexChanged, cboGw3650_Para_4.SelectedIndexChanged, cboGw3650_Para_5.SelectedIndexChanged, cboGw3650_Para_6.SelectedIndexChanged, cboGw3650_Para_7.SelectedIndexChanged
        Dim bytIndex As Byte

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        bytIndex = CByte(CType(sender, ComboBox).SelectedIndex)
        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 0 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 1) = bytIndex
            Case 1 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 6) = bytIndex
            Case 2
                ' The platform picks the server lists and the default address, as on loading.
                gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = bytIndex
                InitUrlList()
                PlatformToSetUrl()
            Case 3 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 7) = bytIndex
            Case 4 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 12) = bytIndex
            Case 5 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 8) = bytIndex
            Case 6 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 5) = bytIndex
            Case 7 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 10) = bytIndex
        End Select
    End Sub

    Private Sub chkGw3650_Para_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGw3650_Para_0.CheckedChanged, chkGw3650_Para_1.CheckedChanged, chkGw3650_Para_2.CheckedChanged, chkGw3650_Para_3.CheckedChanged
        Dim bytValue As Byte

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        bytValue = 0
        If CType(sender, CheckBox).Checked Then bytValue = 1
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 0) = bytValue
            Case 1 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 2) = bytValue
            Case 2 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 9) = bytValue
            Case 3 : gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 13) = bytValue
        End Select
    End Sub

    ''' <summary>
    ''' The account, APN and server boxes of SIM 1 (tags below 2000) and SIM 2 (2002 to 2013).
    ''' The account and password boxes are shared by both SIMs, so they are stored into both.
    ''' </summary>
    Private Sub txtGw3650_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGw3650_0.TextChanged, txtGw3650_1.TextChanged, txtGw3650_13.TextChanged, txtGw3650_2013.TextChanged, txtGw3650_2.TextChanged, txtGw3650_3.TextChanged, txtGw3650_4.TextChanged, txtGw3650_2002.TextChanged, txtGw3650_2003.TextChanged, txtGw3650_2004.TextChanged, txtGw3650_5.TextChanged, txtGw3650_2005.TextChanged, txtGw3650_Para_100.TextChanged, txtGw3650_Para_101.TextChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0, 1
                Gw3650AccountStorage(0, 0)
                Gw3650AccountStorage(1, 0)
            Case 13 : Gw3650AccountStorage(0, 0)
            Case 2013 : Gw3650AccountStorage(1, 0)
            Case 2, 3, 4 : Gw3650ApnStorage(0, 0)
            Case 2002, 2003, 2004 : Gw3650ApnStorage(1, 0)
            Case 5 : Gw3650UrlStorage(0, 0)
            Case 2005 : Gw3650UrlStorage(1, 0)
            Case 100 : Gw3650_ShowToCode(txtGw3650_Para_100.Text, giPOC_SETMODE_ADDR_FIR + &HC0)
            Case 101 : Gw3650_ShowToCode(txtGw3650_Para_101.Text, giPOC_SETMODE_ADDR_FIR + &HE0)
        End Select
    End Sub

    ''' <summary>
    ''' A server picked from a SIM's list goes into that SIM's address box, whose handler stores it:
    ''' platform 0 lists country names, whose addresses are column 0 of arrgstrCountryUrl; the
    ''' other lists hold the addresses themselves.
    ''' </summary>
    Private Sub cboGw3650_Url_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGw3650_1.SelectedIndexChanged, cboGw3650_2001.SelectedIndexChanged
        Dim strUrl As String

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        If cboGw3650_Para_2.SelectedIndex = 0 Then
            strUrl = arrgstrCountryUrl(CType(sender, ComboBox).SelectedIndex, 0)
        Else
            strUrl = CType(sender, ComboBox).Text
        End If
        If CInt(CType(sender, ComboBox).Tag) = 1 Then
            txtGw3650_5.Text = strUrl
        Else
            txtGw3650_2005.Text = strUrl
        End If
    End Sub

    ''' <summary>
    ''' Channel j's box chkEQ_3190 + j sets the &amp;H5A marker at offset 8 of all ten records, or
    ''' &amp;HFF when cleared; chkEQ_3198 + j sets record 3's flag byte to &amp;H31, or &amp;H30.
    ''' </summary>
    Private Sub chkEQ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEQ_3190.CheckedChanged, chkEQ_3191.CheckedChanged, chkEQ_3192.CheckedChanged, chkEQ_3193.CheckedChanged, chkEQ_3194.CheckedChanged, chkEQ_3195.CheckedChanged, chkEQ_3196.CheckedChanged, chkEQ_3197.CheckedChanged, chkEQ_3198.CheckedChanged, chkEQ_3199.CheckedChanged, chkEQ_3200.CheckedChanged, chkEQ_3201.CheckedChanged, chkEQ_3202.CheckedChanged, chkEQ_3203.CheckedChanged, chkEQ_3204.CheckedChanged, chkEQ_3205.CheckedChanged
        Dim j, i As Integer
        Dim bChecked As Boolean

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        j = CInt(CType(sender, CheckBox).Tag) - 3190
        bChecked = CType(sender, CheckBox).Checked
        If j <= 7 Then
            For i = 0 To 9
                If bChecked Then
                    gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + j * 160 + i * 16 + 8) = &H5A
                Else
                    gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + j * 160 + i * 16 + 8) = &HFF
                End If
            Next
        Else
            j = j - 8
            If bChecked Then
                gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + j * 160 + 3 * 16 + 5) = &H31
            Else
                gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + j * 160 + 3 * 16 + 5) = &H30
            End If
        End If
    End Sub

    ''' <summary>
    ''' Channel j has the lists cboEQ_3190 + 7 * j (record 8), + 1 (record 9) and + 2 to + 6
    ''' (records 3 to 7, each with a band picked by four radio buttons). cboEQ_9800 and cboEQ_9801
    ''' are the two shared settings after the 8 channels.
    ''' </summary>
    Private Sub cboEQ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEQ_3190.SelectedIndexChanged, cboEQ_3191.SelectedIndexChanged, cboEQ_3192.SelectedIndexChanged, cboEQ_3193.SelectedIndexChanged, cboEQ_3194.SelectedIndexChanged, cboEQ_3195.SelectedIndexChanged, cboEQ_3196.SelectedIndexChanged, cboEQ_3197.SelectedIndexChanged, cboEQ_3198.SelectedIndexChanged, cboEQ_3199.SelectedIndexChanged, cboEQ_3200.SelectedIndexChanged, cboEQ_3201.SelectedIndexChanged, cboEQ_3202.SelectedIndexChanged, cboEQ_3203.SelectedIndexChanged, cboEQ_3204.SelectedIndexChanged, cboEQ_3205.SelectedIndexChanged, cboEQ_3206.SelectedIndexChanged, cboEQ_3207.SelectedIndexChanged, cboEQ_3208.SelectedIndexChanged, cboEQ_3209.SelectedIndexChanged, cboEQ_3210.SelectedIndexChanged, cboEQ_3211.SelectedIndexChanged, cboEQ_3212.SelectedIndexChanged, cboEQ_3213.SelectedIndexChanged, cboEQ_3214.SelectedIndexChanged, cboEQ_3215.SelectedIndexChanged, cboEQ_3216.SelectedIndexChanged, cboEQ_3217.SelectedIndexChanged, cboEQ_3218.SelectedIndexChanged, cboEQ_3219.SelectedIndexChanged, cboEQ_3220.SelectedIndexChanged, cboEQ_3221.SelectedIndexChanged, cboEQ_3222.SelectedIndexChanged, cboEQ_3223.SelectedIndexChanged, cboEQ_3224.SelectedIndexChanged, cboEQ_3225.SelectedIndexChanged, cboEQ_3226.SelectedIndexChanged, cboEQ_3227.SelectedIndexChanged, cboEQ_3228.SelectedIndexChanged, cboEQ_3229.SelectedIndexChanged, cboEQ_3230.SelectedIndexChanged, cboEQ_3231.SelectedIndexChanged, cboEQ_3232.SelectedIndexChanged, cboEQ_3233.SelectedIndexChanged, cboEQ_3234.SelectedIndexChanged, cboEQ_3235.SelectedIndexChanged, cboEQ_3236.SelectedIndexChanged, cboEQ_3237.SelectedIndexChanged, cboEQ_3238.SelectedIndexChanged, cboEQ_3239.SelectedIndexChanged, cboEQ_3240.SelectedIndexChanged, cboEQ_3241.SelectedIndexChanged, cboEQ_3242.SelectedIndexChanged, cboEQ_3243.SelectedIndexChanged, cboEQ_3244.SelectedIndexChanged, cboEQ_3245.SelectedIndexChanged, cboEQ_9800.SelectedIndexChanged, cboEQ_9801.SelectedIndexChanged
        Dim iTag, lngAddr As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        iTag = CInt(CType(sender, ComboBox).Tag)
        lngAddr = giPOC_EQ_EXT_ADDR_FIR + 1280
        Select Case iTag
            Case 9800
                gbytMcuFlash(lngAddr) = CByte(cboEQ_9800.SelectedIndex)
            Case 9801
                ' The three bytes after it are &H30 and the first two characters of the item.
                gbytMcuFlash(lngAddr + 1) = CByte(cboEQ_9801.SelectedIndex)
                gbytMcuFlash(lngAddr + 2) = &H30
                gbytMcuFlash(lngAddr + 3) = Asc(Mid(cboEQ_9801.Text, 1, 1))
                gbytMcuFlash(lngAddr + 4) = Asc(Mid(cboEQ_9801.Text, 2, 1))
            Case Else
                Select Case (iTag - 3190) Mod 7
                    Case 0 : EqValueToConfig((iTag - 3190) \ 7, 8, CType(sender, ComboBox).SelectedIndex)
                    Case 1 : EqValueToConfig((iTag - 3190) \ 7, 9, CType(sender, ComboBox).SelectedIndex)
                    Case Else : EqBandToConfig((iTag - 3190) \ 7, (iTag - 3190) Mod 7 - 2)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' rbEQ_3190 + 20 * j + 4 * i + band picks the band of channel j's value i (records 3 to 7).
    ''' </summary>
    Private Sub rbEQ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEQ_3190.CheckedChanged, rbEQ_3191.CheckedChanged, rbEQ_3192.CheckedChanged, rbEQ_3193.CheckedChanged, rbEQ_3194.CheckedChanged, rbEQ_3195.CheckedChanged, rbEQ_3196.CheckedChanged, rbEQ_3197.CheckedChanged, rbEQ_3198.CheckedChanged, rbEQ_3199.CheckedChanged, rbEQ_3200.CheckedChanged, rbEQ_3201.CheckedChanged, rbEQ_3202.CheckedChanged, rbEQ_3203.CheckedChanged, rbEQ_3204.CheckedChanged, rbEQ_3205.CheckedChanged, rbEQ_3206.CheckedChanged, rbEQ_3207.CheckedChanged, rbEQ_3208.CheckedChanged, rbEQ_3209.CheckedChanged, rbEQ_3210.CheckedChanged, rbEQ_3211.CheckedChanged, rbEQ_3212.CheckedChanged, rbEQ_3213.CheckedChanged, rbEQ_3214.CheckedChanged, rbEQ_3215.CheckedChanged, rbEQ_3216.CheckedChanged, rbEQ_3217.CheckedChanged, rbEQ_3218.CheckedChanged, rbEQ_3219.CheckedChanged, rbEQ_3220.CheckedChanged, rbEQ_3221.CheckedChanged, rbEQ_3222.CheckedChanged, rbEQ_3223.CheckedChanged, rbEQ_3224.CheckedChanged, rbEQ_3225.CheckedChanged, rbEQ_3226.CheckedChanged, rbEQ_3227.CheckedChanged, rbEQ_3228.CheckedChanged, rbEQ_3229.CheckedChanged, rbEQ_3230.CheckedChanged, rbEQ_3231.CheckedChanged, rbEQ_3232.CheckedChanged, rbEQ_3233.CheckedChanged, rbEQ_3234.CheckedChanged, rbEQ_3235.CheckedChanged, rbEQ_3236.CheckedChanged, rbEQ_3237.CheckedChanged, rbEQ_3238.CheckedChanged, rbEQ_3239.CheckedChanged, rbEQ_3240.CheckedChanged, rbEQ_3241.CheckedChanged, rbEQ_3242.CheckedChanged, rbEQ_3243.CheckedChanged, rbEQ_3244.CheckedChanged, rbEQ_3245.CheckedChanged, rbEQ_3246.CheckedChanged, rbEQ_3247.CheckedChanged, rbEQ_3248.CheckedChanged, rbEQ_3249.CheckedChanged, rbEQ_3250.CheckedChanged, rbEQ_3251.CheckedChanged, rbEQ_3252.CheckedChanged, rbEQ_3253.CheckedChanged, rbEQ_3254.CheckedChanged, rbEQ_3255.CheckedChanged, rbEQ_3256.CheckedChanged, rbEQ_3257.CheckedChanged, rbEQ_3258.CheckedChanged, rbEQ_3259.CheckedChanged, rbEQ_3260.CheckedChanged, rbEQ_3261.CheckedChanged, rbEQ_3262.CheckedChanged, rbEQ_3263.CheckedChanged, rbEQ_3264.CheckedChanged, rbEQ_3265.CheckedChanged, rbEQ_3266.CheckedChanged, rbEQ_3267.CheckedChanged, rbEQ_3268.CheckedChanged, rbEQ_3269.CheckedChanged, rbEQ_3270.CheckedChanged, rbEQ_3271.CheckedChanged, rbEQ_3272.CheckedChanged, rbEQ_3273.CheckedChanged, rbEQ_3274.CheckedChanged, rbEQ_3275.CheckedChanged, rbEQ_3276.CheckedChanged, rbEQ_3277.CheckedChanged, rbEQ_3278.CheckedChanged, rbEQ_3279.CheckedChanged, rbEQ_3280.CheckedChanged, rbEQ_3281.CheckedChanged, rbEQ_3282.CheckedChanged, rbEQ_3283.CheckedChanged, rbEQ_3284.CheckedChanged, rbEQ_3285.CheckedChanged, rbEQ_3286.CheckedChanged, rbEQ_3287.CheckedChanged, rbEQ_3288.CheckedChanged, rbEQ_3289.CheckedChanged, rbEQ_3290.CheckedChanged, rbEQ_3291.CheckedChanged, rbEQ_3292.CheckedChanged, rbEQ_3293.CheckedChanged, rbEQ_3294.CheckedChanged, rbEQ_3295.CheckedChanged, rbEQ_3296.CheckedChanged, rbEQ_3297.CheckedChanged, rbEQ_3298.CheckedChanged, rbEQ_3299.CheckedChanged, rbEQ_3300.CheckedChanged, rbEQ_3301.CheckedChanged, rbEQ_3302.CheckedChanged, rbEQ_3303.CheckedChanged, rbEQ_3304.CheckedChanged, rbEQ_3305.CheckedChanged, rbEQ_3306.CheckedChanged, rbEQ_3307.CheckedChanged, rbEQ_3308.CheckedChanged, rbEQ_3309.CheckedChanged, rbEQ_3310.CheckedChanged, rbEQ_3311.CheckedChanged, rbEQ_3312.CheckedChanged, rbEQ_3313.CheckedChanged, rbEQ_3314.CheckedChanged, rbEQ_3315.CheckedChanged, rbEQ_3316.CheckedChanged, rbEQ_3317.CheckedChanged, rbEQ_3318.CheckedChanged, rbEQ_3319.CheckedChanged, rbEQ_3320.CheckedChanged, rbEQ_3321.CheckedChanged, rbEQ_3322.CheckedChanged, rbEQ_3323.CheckedChanged, rbEQ_3324.CheckedChanged, rbEQ_3325.CheckedChanged, rbEQ_3326.CheckedChanged, rbEQ_3327.CheckedChanged, rbEQ_3328.CheckedChanged, rbEQ_3329.CheckedChanged, rbEQ_3330.CheckedChanged, rbEQ_3331.CheckedChanged, rbEQ_3332.CheckedChanged, rbEQ_3333.CheckedChanged, rbEQ_3334.CheckedChanged, rbEQ_3335.CheckedChanged, rbEQ_3336.CheckedChanged, rbEQ_3337.CheckedChanged, rbEQ_3338.CheckedChanged, rbEQ_3339.CheckedChanged, rbEQ_3340.CheckedChanged, rbEQ_3341.CheckedChanged, rbEQ_3342.CheckedChanged, rbEQ_3343.CheckedChanged, rbEQ_3344.CheckedChanged, rbEQ_3345.CheckedChanged, rbEQ_3346.CheckedChanged, rbEQ_3347.CheckedChanged, rbEQ_3348.CheckedChanged, rbEQ_3349.CheckedChanged
        Dim k As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' The button that loses the check raises this too; the one that gains it does the write.
        If Not CType(sender, RadioButton).Checked Then
            Exit Sub
        End If

        k = CInt(CType(sender, RadioButton).Tag) - 3190
        EqBandToConfig(k \ 20, (k Mod 20) \ 4)
    End Sub

    ''' <summary>
    ''' Value i (0 to 4, record 3 + i) of channel j is the checked band times &amp;H20 plus the
    ''' list index, the inverse of the split in GwEqConfigToShow (band 1 index 5 gives &amp;H25).
    ''' </summary>
    Private Sub EqBandToConfig(ByVal j As Integer, ByVal i As Integer)
        Dim k, lngTmp As Integer

        lngTmp = CType(Me.Controls.Find("cboEQ_" & (3192 + 7 * j + i), True)(0), ComboBox).SelectedIndex
        For k = 0 To 3
            If CType(Me.Controls.Find("rbEQ_" & (3190 + 20 * j + 4 * i + k), True)(0), RadioButton).Checked Then
                lngTmp = lngTmp + k * &H20
            End If
        Next k
        EqValueToConfig(j, 3 + i, lngTmp)
    End Sub

    ''' <summary>
    ''' Stores a value of record iRec of channel j as GwEqConfigToShow reads it: two lowercase hex
    ''' digit characters at record offsets 6 and 7, after the flag byte at offset 5.
    ''' </summary>
    Private Sub EqValueToConfig(ByVal j As Integer, ByVal iRec As Integer, ByVal lngTmp As Integer)
        Dim lngAddr As Integer
        Dim strList As String

        lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + iRec * 16 + 5
        strList = LCase(HexFormat(CByte(lngTmp)))
        gbytMcuFlash(lngAddr + 1) = Asc(Mid(strList, 1, 1))
        gbytMcuFlash(lngAddr + 2) = Asc(Mid(strList, 2, 1))
    End Sub

End Class
