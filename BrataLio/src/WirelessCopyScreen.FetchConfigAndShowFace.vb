' Fills the wireless-copy form from the settings block of the gbytMcuFlash image, and sets the
' form's captions and layout for the connected radio. WirelessCopyFetchConfig reads bytes at fixed
' offsets from giSETMOMDE_ADDR_START into combo boxes, check boxes and a text box. Most values it
' has to correct are written back into the image. WirelessCopyShowFace changes only captions,
' visibility and the group box height, and reads no image bytes. WirelessCopyInitOp runs ShowFace
' before FetchConfig. Because of Option Compare Text, the comparisons against "LYCG003" ignore
' letter case.
Option Compare Text

Partial Module WirelessCopyScreen

    ''' <summary>
    ''' Loads the settings into the form in a fixed order: the four channel lists, the frequency
    ''' list, the five option check boxes, the number box and the enable check box. Combo box redraw
    ''' is suspended at the start and resumed at the end, and the function returns True once it
    ''' reaches its end.
    ''' </summary>
    Public Function WirelessCopyFetchConfig() As Boolean

        Dim channel1 As Integer
        Dim channel2 As Integer
        Dim channel3 As Integer
        Dim ctl As Control
        Dim child As Control

        ' This pairs with the ProgramOptMask_Dec near the end and nests inside the pair in
        ' WirelessCopyInitOp. Keep the two calls paired on every path.
        ProgramOptMask_Inc()

        ' Suspends redraw of combo boxes placed directly on the form or one container level down;
        ' a combo box nested deeper is not covered. The loop at the end resumes the same set, so
        ' both loops must walk the controls the same way.
        For Each ctl In frmWirelessCopy.Controls

            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).BeginUpdate()

            If ctl.HasChildren Then

                For Each child In ctl.Controls

                    If TypeOf child Is ComboBox Then CType(child, ComboBox).BeginUpdate()

                Next child

            End If

        Next ctl

        ' The channel lists are rebuilt only for models other than LYCG003. Otherwise their contents
        ' and selections stay as they were.
        If gstrMcuSort <> "LYCG003" Then

            frmWirelessCopy.cboWirelessCopy_1.Items.Clear()

            ' Each item's text is the channel number counted from 1, while the stored byte is the
            ' 0-based index, so a byte of 3 selects "4".
            For channel1 = 1 To giChannelNumTotal

                frmWirelessCopy.cboWirelessCopy_1.Items.Add(CStr(channel1))

            Next channel1

            ' A byte at or past the item count is reset to 0 in the image and then shown. With
            ' giChannelNumTotal = 16, a byte of 20 becomes 0 and the list shows "1".
            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA9) >= frmWirelessCopy.cboWirelessCopy_1.Items.Count Then gbytMcuFlash(giSETMOMDE_ADDR_START + &HA9) = &H0
            frmWirelessCopy.cboWirelessCopy_1.SelectedIndex = CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HA9))

            frmWirelessCopy.cboWirelessCopy_2.Items.Clear()

            For channel2 = 1 To giChannelNumTotal

                frmWirelessCopy.cboWirelessCopy_2.Items.Add(CStr(channel2))

            Next channel2

            ' An out-of-range second value becomes index 15 (text "16"), or the last index
            ' when the list is shorter. With giChannelNumTotal = 10 it becomes 9 ("10"). The
            ' corrected index is written back into the image.
            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HAA) >= frmWirelessCopy.cboWirelessCopy_2.Items.Count Then

                If giChannelNumTotal >= 16 Then

                    gbytMcuFlash(giSETMOMDE_ADDR_START + &HAA) = &HF

                Else

                    gbytMcuFlash(giSETMOMDE_ADDR_START + &HAA) = giChannelNumTotal - 1

                End If

            End If

            frmWirelessCopy.cboWirelessCopy_2.SelectedIndex = CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HAA))

            frmWirelessCopy.cboWirelessCopy_3.Items.Clear()

            For channel3 = 1 To giChannelNumTotal

                frmWirelessCopy.cboWirelessCopy_3.Items.Add(CStr(channel3))

            Next channel3

            ' The third list uses the first list's rule, where an out-of-range value resets to
            ' index 0. The fourth list below uses the second list's rule.
            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HAB) >= frmWirelessCopy.cboWirelessCopy_3.Items.Count Then gbytMcuFlash(giSETMOMDE_ADDR_START + &HAB) = &H0
            frmWirelessCopy.cboWirelessCopy_3.SelectedIndex = CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HAB))

            Dim channel4 As Integer

            frmWirelessCopy.cboWirelessCopy_4.Items.Clear()

            For channel4 = 1 To giChannelNumTotal

                frmWirelessCopy.cboWirelessCopy_4.Items.Add(CStr(channel4))

            Next channel4

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HAC) >= frmWirelessCopy.cboWirelessCopy_4.Items.Count Then

                If giChannelNumTotal >= 16 Then

                    gbytMcuFlash(giSETMOMDE_ADDR_START + &HAC) = &HF

                Else

                    gbytMcuFlash(giSETMOMDE_ADDR_START + &HAC) = giChannelNumTotal - 1

                End If

            End If

            frmWirelessCopy.cboWirelessCopy_4.SelectedIndex = CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HAC))

        End If


        ' The And &H3F And &HF0 mask keeps only bits 4 and 5, so the test passes when those bits
        ' are 01: &H15 gives &H10 and matches, while &H25 gives &H20 and does not. Branches are
        ' tried from the top and the first match wins, so LYCG003 gets the four-entry 150 to 450
        ' list whatever gi_RADIO_MODEL holds.
        If (gstrMcuSort = "LYCG003") Or ((gi_RADIO_MODEL = &HCC) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10)) Then

            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("150.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("250.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("350.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("450.35000MHz")

            ' Bytes &H15, &H25 and &H35 select entries 0 to 2. Any other value selects the last
            ' entry and is rewritten as &H45, so after this branch the image holds one of the four
            ' codes.
            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H15 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            ElseIf gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H25 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1

            ElseIf gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H35 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 2

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 3
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H45

            End If

        ElseIf (gi_RADIO_MODEL = &HCA) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then

            ' Models &HCA, &HB3 and &HC6 get the same two-entry list. &H14 selects the first
            ' entry; any other byte selects the second and is rewritten as &H44.
            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("145.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("445.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        ElseIf (gi_RADIO_MODEL = &HB3) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then

            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("145.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("445.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        ElseIf (gi_RADIO_MODEL = &HC6) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then

            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("145.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("445.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        ElseIf (gi_RADIO_MODEL = &HCB) And ((gbytRadioIdLow_Cfg And &H3F) = &H11) Then

            ' This branch tests all six low id bits instead of bits 4 and 5 only, so it matches
            ' &H11 and also bytes such as &H51 or &HD1 that differ only in the top two bits.
            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("140.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("440.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        ElseIf (gi_RADIO_MODEL = &HCE) And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then

            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("140.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("440.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        Else

            ' Every other radio falls through to this branch. Codes &H14, &H24 and &H34 select
            ' entries 0 to 2; anything else selects 440.35000MHz and is rewritten as &H44.
            frmWirelessCopy.cboWirelessCopy_5.Items.Clear()
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("140.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("240.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("340.35000MHz")
            frmWirelessCopy.cboWirelessCopy_5.Items.Add("440.35000MHz")

            If gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H14 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 0

            ElseIf gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H24 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 1

            ElseIf gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H34 Then

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 2

            Else

                frmWirelessCopy.cboWirelessCopy_5.SelectedIndex = 3
                gbytMcuFlash(giSETMOMDE_ADDR_START + &HB6) = &H44

            End If

        End If


        ' Clears the top three bits of the option byte in the image and keeps the five option
        ' flags, so &HFF becomes &H1F.
        gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) = gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H1F


        ' Each low bit drives one check box: bit 0 drives chk_0, bit 1 chk_1, bit 2 chk_2, bit 3
        ' chk_4 and bit 4 chk_5. Bit 3 does not go to chk_3, which the &HAD byte drives. The And
        ' result is a number, and any nonzero value counts as True, so a byte of &H1A checks
        ' chk_1, chk_4 and chk_5.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H1 Then

            frmWirelessCopy.chkWirelessCopy_0.Checked = True

        Else

            frmWirelessCopy.chkWirelessCopy_0.Checked = False

        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H2 Then

            frmWirelessCopy.chkWirelessCopy_1.Checked = True

        Else

            frmWirelessCopy.chkWirelessCopy_1.Checked = False

        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H4 Then

            frmWirelessCopy.chkWirelessCopy_2.Checked = True

        Else

            frmWirelessCopy.chkWirelessCopy_2.Checked = False

        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H8 Then

            frmWirelessCopy.chkWirelessCopy_4.Checked = True

        Else

            frmWirelessCopy.chkWirelessCopy_4.Checked = False

        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA8) And &H10 Then

            frmWirelessCopy.chkWirelessCopy_5.Checked = True

        Else

            frmWirelessCopy.chkWirelessCopy_5.Checked = False

        End If

        ' When the byte leaves all five boxes unchecked, chk_0 is checked on the form, but the
        ' option byte in the image is left at 0 here.
        If (frmWirelessCopy.chkWirelessCopy_0.Checked = False) And (frmWirelessCopy.chkWirelessCopy_1.Checked = False) And (frmWirelessCopy.chkWirelessCopy_2.Checked = False) And (frmWirelessCopy.chkWirelessCopy_4.Checked = False) And (frmWirelessCopy.chkWirelessCopy_5.Checked = False) Then

            frmWirelessCopy.chkWirelessCopy_0.Checked = True

        End If

        ' Clamping the high byte to &HF limits the shown number to 0 to 4095.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HA7) > &HF Then gbytMcuFlash(giSETMOMDE_ADDR_START + &HA7) = &HF

        ' The number is the byte at &HA7 shifted up eight bits, plus the byte at &HA6. For
        ' example, &HA7 = &H20 is first clamped to &H0F, and with &HA6 = &H10 the box shows 15 *
        ' 256 + 16 = 3856.
        frmWirelessCopy.txtWirelessCopy_0.Text = CStr((CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HA7)) << 8) + CInt(gbytMcuFlash(giSETMOMDE_ADDR_START + &HA6)))


        ' Only a byte of exactly 1 turns the option on and enables the group box. Any other value
        ' turns it off and is rewritten as 0.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + &HAD) = &H1 Then

            frmWirelessCopy.chkWirelessCopy_3.Checked = True
            frmWirelessCopy.grbWirelessCopy_0.Enabled = True

        Else

            frmWirelessCopy.chkWirelessCopy_3.Checked = False
            frmWirelessCopy.grbWirelessCopy_0.Enabled = False
            gbytMcuFlash(giSETMOMDE_ADDR_START + &HAD) = &H0

        End If


        ProgramOptMask_Dec()

        For Each ctl In frmWirelessCopy.Controls

            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).EndUpdate()

            If ctl.HasChildren Then

                For Each child In ctl.Controls

                    If TypeOf child Is ComboBox Then CType(child, ComboBox).EndUpdate()

                Next child

            End If

        Next ctl


        WirelessCopyFetchConfig = True
    End Function


    ''' <summary>
    ''' Sets captions from the mstrSoftFace table, and sets control visibility and the group box
    ''' height according to the radio type. It only ever sets Visible to False, never to True, so a
    ''' control hidden here stays hidden on later calls. Returns True.
    ''' </summary>
    Public Function WirelessCopyShowFace() As Boolean

        frmWirelessCopy.Text = mstrSoftFace(&HA0A)

        frmWirelessCopy.chkWirelessCopy_3.Text = mstrSoftFace(&HA11)

        frmWirelessCopy.chkWirelessCopy_4.Text = mstrSoftFace(&HA12)

        frmWirelessCopy.chkWirelessCopy_5.Text = mstrSoftFace(&HA13)

        frmWirelessCopy.lblWirelessCopy_0.Text = mstrSoftFace(&HA0B)

        frmWirelessCopy.chkWirelessCopy_0.Text = mstrSoftFace(&HA0F)

        frmWirelessCopy.lblWirelessCopy_5.Text = mstrSoftFace(&HA14)


        ' For &HCA, these two captions overwrite the ones set just above, so the default
        ' assignments must stay first.
        If gi_RADIO_MODEL = &HCA Then

            frmWirelessCopy.chkWirelessCopy_3.Text = mstrSoftFace(&HA15)

            frmWirelessCopy.lblWirelessCopy_5.Text = mstrSoftFace(&HA16)

        End If

        ' A giChannelGrpCnt above 1 shows the A/B pair and the third and fourth lists. Otherwise
        ' they are hidden and the box is shorter.
        If giChannelGrpCnt > 1 Then

            ' In group mode the number box and its label are hidden. Labels 3 and 4 reuse the
            ' texts of labels 1 and 2, and the two option boxes share one caption with the suffix
            ' "A" or "B".
            frmWirelessCopy.lblWirelessCopy_0.Visible = False
            frmWirelessCopy.txtWirelessCopy_0.Visible = False
            frmWirelessCopy.lblWirelessCopy_1.Text = mstrSoftFace(&HA0D)
            frmWirelessCopy.lblWirelessCopy_2.Text = mstrSoftFace(&HA0E)
            frmWirelessCopy.lblWirelessCopy_3.Text = mstrSoftFace(&HA0D)
            frmWirelessCopy.lblWirelessCopy_4.Text = mstrSoftFace(&HA0E)
            frmWirelessCopy.chkWirelessCopy_1.Text = mstrSoftFace(&HA10) & "A"
            frmWirelessCopy.chkWirelessCopy_2.Text = mstrSoftFace(&HA10) & "B"

            frmWirelessCopy.grbWirelessCopy_0.Height = 185

        Else

            ' With a single group, the third and fourth lists, their labels and chkWirelessCopy_2
            ' are hidden. WirelessCopyFetchConfig still fills and sets them.
            frmWirelessCopy.chkWirelessCopy_2.Visible = False
            frmWirelessCopy.lblWirelessCopy_3.Visible = False
            frmWirelessCopy.lblWirelessCopy_4.Visible = False
            frmWirelessCopy.cboWirelessCopy_3.Visible = False
            frmWirelessCopy.cboWirelessCopy_4.Visible = False

            frmWirelessCopy.lblWirelessCopy_1.Text = mstrSoftFace(&HA0D)
            frmWirelessCopy.lblWirelessCopy_2.Text = mstrSoftFace(&HA0E)
            frmWirelessCopy.chkWirelessCopy_1.Text = mstrSoftFace(&HA10)

            frmWirelessCopy.grbWirelessCopy_0.Height = 148

        End If

        ' This check must follow the height choice above, because for LYCG003 it overrides both
        ' 185 and 148 with 53.
        If (gstrMcuSort = "LYCG003") Then

            frmWirelessCopy.grbWirelessCopy_0.Height = 53

        End If

        ' For model &HBD with id &H21 or &H22, and for model &HBF whose low six id bits are &H15,
        ' the chk_4 and chk_5 options are hidden, along with the frequency list and its label.
        If ((gi_RADIO_MODEL = &HBD) And (gbytRadioIdLow_Cfg = &H21)) Or ((gi_RADIO_MODEL = &HBD) And (gbytRadioIdLow_Cfg = &H22)) Or ((gi_RADIO_MODEL = &HBF) And ((gbytRadioIdLow_Cfg And &H3F) = &H15)) Then

            frmWirelessCopy.chkWirelessCopy_4.Visible = False
            frmWirelessCopy.chkWirelessCopy_5.Visible = False
            frmWirelessCopy.lblWirelessCopy_5.Visible = False
            frmWirelessCopy.cboWirelessCopy_5.Visible = False

        End If

        WirelessCopyShowFace = True
    End Function

End Module
