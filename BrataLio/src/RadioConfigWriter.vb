' Option Compare Text makes every string = in this module case-insensitive, including the
' model-name tests and the six-character suffix match on channel-file items. ApplyConfig reads
' setting bytes from the shared smconfigData buffer, at offsets from AlertToneIndex and
' DisplayColumnCount, and loads them into the combo boxes and check boxes of frmSmConfig. When a
' stored index does not fit a combo's item list, it substitutes a default and usually writes that
' default back, so the buffer matches what is shown. Along the way it updates NameCipher
' channel-file fields, the frmChannel grid header colours and two frmKeyBoard controls. The work
' runs between AppState.BeginSession and EndSession, and the function returns True, or False after
' logging if any step raises.
Option Compare Text

Partial Module RadioConfigWriter
    ''' <summary>
    ''' Returns True when every control was loaded. Any runtime error skips the remaining steps, but
    ''' the buffer bytes and controls already changed keep their new values.
    ''' </summary>
    Public Function ApplyConfig() As Boolean
        ' Unstructured handler: an exception anywhere below jumps to ErrHandler, which repeats the
        ' cleanup of the normal exit and logs before returning False.
        On Error GoTo ErrHandler

        ' Paired with AppState.EndSession on both the success path and the error path, so a
        ' session begun here is always ended before the function returns.
        AppState.BeginSession()

        ' WinForms defers layout of the form until ResumeLayout(True) at either exit, so the many
        ' control updates below do not each trigger a relayout.
        frmSmConfig.SuspendLayout()
        ' Common pattern for combo settings: only the upper bound is checked. A stored index at or
        ' beyond Items.Count is replaced in the buffer by a fixed per-setting default (4 here)
        ' before it is shown, so a later save writes the same value that is displayed.
        If smconfigData(AlertToneIndex + 23) >= frmSmConfig.cboSmConfig_0.Items.Count Then smconfigData(AlertToneIndex + 23) = 4
        frmSmConfig.cboSmConfig_0.SelectedIndex() = smconfigData(AlertToneIndex + 23)

        If smconfigData(AlertToneIndex + 26) >= frmSmConfig.cboSmConfig_2.Items.Count Then smconfigData(AlertToneIndex + 26) = 15
        frmSmConfig.cboSmConfig_2.SelectedIndex() = smconfigData(AlertToneIndex + 26)

        ' The fallback depends on the list size. With more than four items the index becomes 4;
        ' with four or fewer it becomes 0. For example, a 3-item list turns a stored 7 into 0.
        If smconfigData(AlertToneIndex + 8) >= frmSmConfig.cboSmConfig_11.Items.Count Then
            If frmSmConfig.cboSmConfig_11.Items.Count > 4 Then
                smconfigData(AlertToneIndex + 8) = 4
            Else
                smconfigData(AlertToneIndex + 8) = 0
            End If
        End If
        frmSmConfig.cboSmConfig_11.SelectedIndex() = smconfigData(AlertToneIndex + 8)

        If smconfigData(AlertToneIndex + 25) >= frmSmConfig.cboSmConfig_12.Items.Count Then smconfigData(AlertToneIndex + 25) = 4
        frmSmConfig.cboSmConfig_12.SelectedIndex() = smconfigData(AlertToneIndex + 25)

        If smconfigData(AlertToneIndex + 34) >= frmSmConfig.cboSmConfig_13.Items.Count Then smconfigData(AlertToneIndex + 34) = 9
        frmSmConfig.cboSmConfig_13.SelectedIndex() = smconfigData(AlertToneIndex + 34)

        If smconfigData(AlertToneIndex + 3) >= frmSmConfig.cboSmConfig_4.Items.Count Then smconfigData(AlertToneIndex + 3) = 5
        frmSmConfig.cboSmConfig_4.SelectedIndex() = smconfigData(AlertToneIndex + 3)

        ' For these two identifiers the byte at offset 20 is a plain list index. Otherwise bytes
        ' 19 and 20 form a 16-bit value that is shown as text rather than selected.
        If ModelName2 = "T_310_B71E" Or BootLogoName = "0_8Grp_2700_3400" Then
            If smconfigData(AlertToneIndex + 20) >= frmSmConfig.cboSmConfig_5.Items.Count Then smconfigData(AlertToneIndex + 20) = 7
            frmSmConfig.cboSmConfig_5.SelectedIndex() = smconfigData(AlertToneIndex + 20)
        Else
            Dim fDCS_tx As Integer
            If ModelName2 = "DXM_UV688" Then
                ' DXM_UV688 stores the number directly, high byte first. For example, bytes 13 and
                ' 72 give 13*256+72 = 3400.
                fDCS_tx = (smconfigData(AlertToneIndex + 19) * 256 + smconfigData(AlertToneIndex + 20))
            Else
                ' Other models scale the 16-bit value by 18466/65536, and assigning the result to
                ' Integer rounds it. For example, 0x2F1A = 12058 gives 12058*18466/65536 ≈
                ' 3397.57, which becomes 3398.
                fDCS_tx = ((smconfigData(AlertToneIndex + 19) * 256L + smconfigData(AlertToneIndex + 20)) * 18466L / 65536)
            End If

            ' Any result outside 300..4000, including the 0 produced by two zero bytes, is shown
            ' as 3400. This fallback only changes the text; the buffer bytes are not rewritten.
            If fDCS_tx < 300 Or fDCS_tx > 4000 Then fDCS_tx = 3400
            frmSmConfig.cboSmConfig_5.Text = fDCS_tx
        End If

        If smconfigData(AlertToneIndex + 35) >= frmSmConfig.cboSmConfig_14.Items.Count Then smconfigData(AlertToneIndex + 35) = 0
        frmSmConfig.cboSmConfig_14.SelectedIndex() = smconfigData(AlertToneIndex + 35)

        If smconfigData(AlertToneIndex + 24) >= frmSmConfig.cboSmConfig_15.Items.Count Then smconfigData(AlertToneIndex + 24) = 1
        frmSmConfig.cboSmConfig_15.SelectedIndex() = smconfigData(AlertToneIndex + 24)

        ' Falls back to the middle of the list using integer division. For example, 9 items give
        ' index 4 and 10 items give index 5.
        If smconfigData(AlertToneIndex + 6) >= frmSmConfig.cboSmConfig_16.Items.Count Then smconfigData(AlertToneIndex + 6) = frmSmConfig.cboSmConfig_16.Items.Count \ 2
        frmSmConfig.cboSmConfig_16.SelectedIndex() = smconfigData(AlertToneIndex + 6)

        ' In the ModelName "True" layout the byte is a flag: exactly 1 selects the first item, and
        ' any other value selects the second item and is normalized to 2 in the buffer.
        If ModelName = "True" Then
            If smconfigData(AlertToneIndex + 9) = 1 Then
                frmSmConfig.cboSmConfig_17.SelectedIndex() = 0
            Else
                frmSmConfig.cboSmConfig_17.SelectedIndex() = 1
                smconfigData(AlertToneIndex + 9) = 2
            End If
        ElseIf ((VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 19) _
                Or (VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 28) _
                Or (VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 24) _
                Or (VersionCheck.rRadioProtocol = 176 And (VersionCheck.rRadioSubProtocol And &H3F) = 23) _
                Or (VersionCheck.rRadioProtocol = 176 And (VersionCheck.rRadioSubProtocol And &H3F) = 19)) Then
            If smconfigData(AlertToneIndex + 9) <> 1 And smconfigData(AlertToneIndex + 9) <> 2 Then smconfigData(AlertToneIndex + 9) = 2
            frmSmConfig.cboSmConfig_17.SelectedIndex() = smconfigData(AlertToneIndex + 9) - 1
        Else
            ' For all other radios the byte is a zero-based index, with 1 as the fallback when it
            ' exceeds the list.
            If smconfigData(AlertToneIndex + 9) >= frmSmConfig.cboSmConfig_17.Items.Count Then smconfigData(AlertToneIndex + 9) = 1
            frmSmConfig.cboSmConfig_17.SelectedIndex() = smconfigData(AlertToneIndex + 9)
        End If

        ' Same three-way decoding as the previous setting, applied to the byte at offset 10 and
        ' cboSmConfig_18.
        If ModelName = "True" Then
            If smconfigData(AlertToneIndex + 10) = 1 Then
                frmSmConfig.cboSmConfig_18.SelectedIndex() = 0
            Else
                frmSmConfig.cboSmConfig_18.SelectedIndex() = 1
                smconfigData(AlertToneIndex + 10) = 2
            End If
        ElseIf ((VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 19) _
                Or (VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 28) _
                Or (VersionCheck.rRadioProtocol = 196 And (VersionCheck.rRadioSubProtocol And &H3F) = 24) _
                Or (VersionCheck.rRadioProtocol = 176 And (VersionCheck.rRadioSubProtocol And &H3F) = 23) _
                Or (VersionCheck.rRadioProtocol = 176 And (VersionCheck.rRadioSubProtocol And &H3F) = 19)) Then
            If smconfigData(AlertToneIndex + 10) <> 1 And smconfigData(AlertToneIndex + 10) <> 2 Then smconfigData(AlertToneIndex + 10) = 2
            frmSmConfig.cboSmConfig_18.SelectedIndex() = smconfigData(AlertToneIndex + 10) - 1
        Else
            If smconfigData(AlertToneIndex + 10) >= frmSmConfig.cboSmConfig_18.Items.Count Then smconfigData(AlertToneIndex + 10) = 1
            frmSmConfig.cboSmConfig_18.SelectedIndex() = smconfigData(AlertToneIndex + 10)
        End If

        If smconfigData(AlertToneIndex + 31) >= frmSmConfig.cboSmConfig_19.Items.Count Then smconfigData(AlertToneIndex + 31) = 0
        frmSmConfig.cboSmConfig_19.SelectedIndex() = smconfigData(AlertToneIndex + 31)


        '-------------------- read the index from SmConfig file, and covert it into the Radio Real Number
        If ZoneEndIndex > 0 AndAlso ZoneStartIndex > 0 Then
            ' The channel-file key is "AF" followed by the hex of bytes 169 and 170. Assuming
            ' ByteToHex gives two digits, bytes 1 and 44 yield AF012C, which is matched against
            ' the end of each item's text.
            Dim setIndex As String = "AF" + DelayUtil.ByteToHex(smconfigData(AlertToneIndex + 169)) + DelayUtil.ByteToHex(smconfigData(AlertToneIndex + 170))
            Dim indexRef As Integer = 0

            ' indexRef counts items as the loop goes, so on a match it equals the position of that
            ' item. If nothing matches, cboSmConfig_53 keeps whatever selection it already had.
            For Each item As Object In frmSmConfig.cboSmConfig_53.Items
                ' Only items longer than six characters are checked, so an item consisting of just
                ' the key never matches. Mid from position Len-5 takes the last six characters;
                ' for "Ch 1 AF012C" (11 characters) it starts at 6.
                If Len(item.ToString()) > 6 Then
                    If Mid(item.ToString(), (Len(item.ToString())) + 1 - 6, 6) = setIndex Then
                        frmSmConfig.cboSmConfig_53.SelectedIndex = indexRef
                        Exit For
                    End If
                End If
                indexRef = indexRef + 1
            Next
            '----------------------------------------------------

            If smconfigData(AlertToneIndex + 4) >= frmSmConfig.cboSmConfig_3.Items.Count Then
                If frmSmConfig.cboSmConfig_3.Items.Count >= 1 Then
                    smconfigData(AlertToneIndex + 4) = frmSmConfig.cboSmConfig_3.Items.Count - 1
                Else
                    smconfigData(AlertToneIndex + 4) = 0
                End If
            End If
            frmSmConfig.cboSmConfig_3.SelectedIndex() = smconfigData(AlertToneIndex + 4)


        ElseIf ModelCode = "LYCG003" Then
            ' This branch repeats the suffix search, but also tracks whether a match was found, so
            ' the two combos can be reset when there is none.
            Dim setname As String
            Dim bfound As Boolean
            Dim indexRef As Integer = 0

            setname = "AF" + DelayUtil.ByteToHex(smconfigData(AlertToneIndex + 169)) + DelayUtil.ByteToHex(smconfigData(AlertToneIndex + 170))
            bfound = False

            For Each item As Object In frmSmConfig.cboSmConfig_53.Items
                If Len(item.ToString()) > 6 Then
                    If Mid(item.ToString(), (Len(item.ToString())) + 1 - 6, 6) = setname Then
                        frmSmConfig.cboSmConfig_53.SelectedIndex = indexRef
                        bfound = True
                        Exit For
                    End If
                End If
                indexRef = indexRef + 1
            Next
            ' With no match, both the channel-file combo and cboSmConfig_53 go to their first
            ' item. With a match, the cboSmConfig_3 index comes from ItemFinder using the same
            ' six-character key.
            If bfound = False Then
                frmSmConfig.cboSmConfig_3.SelectedIndex() = 0
                frmSmConfig.cboSmConfig_53.SelectedIndex() = 0
            Else
                frmSmConfig.cboSmConfig_3.SelectedIndex() = ItemFinder.TdmaMiniFetchIndexFromFile(setname)
            End If

            ' Copies the resulting selection text and position into shared NameCipher fields, read
            ' after cboSmConfig_3 and cboSmConfig_53 have been set above.
            NameCipher.ChannelFileName = frmSmConfig.cboSmConfig_3.Text
            ' if the configuration mode is 1_32Mems_LYCG003 and the access code of "channel file selection" combox is changed
            ' and frmChannel is still opend, the update channel information method need to triggerd 
            NameCipher.ChannelFileNumber = frmSmConfig.cboSmConfig_53.SelectedIndex
            NameCipher.ChannelFileNumberName = frmSmConfig.cboSmConfig_53.Text
        Else
            ' Radios with neither zone bounds nor the LYCG003 code treat byte 4 as a direct index,
            ' with a fallback of 1.
            If smconfigData(AlertToneIndex + 4) >= frmSmConfig.cboSmConfig_3.Items.Count Then smconfigData(AlertToneIndex + 4) = 1
            frmSmConfig.cboSmConfig_3.SelectedIndex() = smconfigData(AlertToneIndex + 4)
        End If

        ' Runs after all three branches, so the current channel-file number and name reflect
        ' cboSmConfig_53 as each branch left it: matched, reset to 0, or unchanged.
        NameCipher.CurrentChannelFileNumber = frmSmConfig.cboSmConfig_53.SelectedIndex
        NameCipher.CurrentChannelFileNumberName = frmSmConfig.cboSmConfig_53.Text

        If smconfigData(AlertToneIndex + 29) >= frmSmConfig.cboSmConfig_6.Items.Count Then smconfigData(AlertToneIndex + 29) = 1
        frmSmConfig.cboSmConfig_6.SelectedIndex() = smconfigData(AlertToneIndex + 29)

        If smconfigData(AlertToneIndex + 27) >= frmSmConfig.cboSmConfig_9.Items.Count Then smconfigData(AlertToneIndex + 27) = 1
        frmSmConfig.cboSmConfig_9.SelectedIndex() = smconfigData(AlertToneIndex + 27)

        If smconfigData(AlertToneIndex + 50) >= frmSmConfig.cboSmConfig_20.Items.Count Then smconfigData(AlertToneIndex + 50) = 0
        frmSmConfig.cboSmConfig_20.SelectedIndex() = smconfigData(AlertToneIndex + 50)

        If smconfigData(AlertToneIndex + 16) >= frmSmConfig.cboSmConfig_21.Items.Count Then smconfigData(AlertToneIndex + 16) = 0
        frmSmConfig.cboSmConfig_21.SelectedIndex() = smconfigData(AlertToneIndex + 16)

        If smconfigData(AlertToneIndex + 106) >= frmSmConfig.cboSmConfig_31.Items.Count Then smconfigData(AlertToneIndex + 106) = 0
        frmSmConfig.cboSmConfig_31.SelectedIndex() = smconfigData(AlertToneIndex + 106)

        ' The fallback for this and several later settings is Items.Count - 1, the last item in
        ' the list.
        If smconfigData(AlertToneIndex + 18) >= frmSmConfig.cboSmConfig_32.Items.Count Then smconfigData(AlertToneIndex + 18) = frmSmConfig.cboSmConfig_32.Items.Count - 1
        frmSmConfig.cboSmConfig_32.SelectedIndex() = smconfigData(AlertToneIndex + 18)

        ' ---------------------------------------GR-1 function select ---------------------------------------------
        If ((VersionCheck.rRadioProtocol = 102) And ((VersionCheck.rRadioSubProtocol And &HF0) = 16)) Then
            Dim GR1FunctionSelect As Integer
            GR1FunctionSelect = 0
            ' Ten codes map to positions 0..9 in the order 0, 3, 7, 8, 9, 4, 15, 27, 28, 12. For
            ' example, a stored 27 selects position 7.
            If smconfigData(AlertToneIndex + 57) = 0 Then GR1FunctionSelect = 0
            If smconfigData(AlertToneIndex + 57) = 3 Then GR1FunctionSelect = 1
            If smconfigData(AlertToneIndex + 57) = 7 Then GR1FunctionSelect = 2
            If smconfigData(AlertToneIndex + 57) = 8 Then GR1FunctionSelect = 3
            If smconfigData(AlertToneIndex + 57) = 9 Then GR1FunctionSelect = 4
            If smconfigData(AlertToneIndex + 57) = 4 Then GR1FunctionSelect = 5
            If smconfigData(AlertToneIndex + 57) = 15 Then GR1FunctionSelect = 6
            If smconfigData(AlertToneIndex + 57) = 27 Then GR1FunctionSelect = 7
            If smconfigData(AlertToneIndex + 57) = 28 Then GR1FunctionSelect = 8
            If smconfigData(AlertToneIndex + 57) = 12 Then GR1FunctionSelect = 9
            frmSmConfig.cboSmConfig_33.SelectedIndex() = GR1FunctionSelect
        ElseIf ((VersionCheck.rRadioProtocol = 108) And ((VersionCheck.rRadioSubProtocol And &HF0) = 16)) Then
            Dim GR1FunctionSelect As Integer
            'Priority, 3=Noise Cancel Off/normal
            '               Function, 7=scrambler, 8=tone off, 9=special tone, 4=voxs, 15=low power, 27=Noise Calcel, 28=Noise on/off
            'mt240/241, 12=Group function
            GR1FunctionSelect = 0
            If smconfigData(AlertToneIndex + 57) = 0 Then GR1FunctionSelect = 0
            If smconfigData(AlertToneIndex + 57) = 3 Then GR1FunctionSelect = 1
            If smconfigData(AlertToneIndex + 57) = 7 Then GR1FunctionSelect = 2
            If smconfigData(AlertToneIndex + 57) = 8 Then GR1FunctionSelect = 3
            If smconfigData(AlertToneIndex + 57) = 15 Then GR1FunctionSelect = 4
            If smconfigData(AlertToneIndex + 57) = 12 Then GR1FunctionSelect = 5
            frmSmConfig.cboSmConfig_33.SelectedIndex() = GR1FunctionSelect
        End If

        ' AD/DA control
        If smconfigData(AlertToneIndex + 149) >= frmSmConfig.cboSmConfig_34.Items.Count Then smconfigData(AlertToneIndex + 149) = frmSmConfig.cboSmConfig_34.Items.Count - 1
        frmSmConfig.cboSmConfig_34.SelectedIndex() = smconfigData(AlertToneIndex + 149)

        'AD set
        If smconfigData(AlertToneIndex + 150) >= frmSmConfig.cboSmConfig_35.Items.Count Then smconfigData(AlertToneIndex + 150) = frmSmConfig.cboSmConfig_35.Items.Count - 1
        frmSmConfig.cboSmConfig_35.SelectedIndex() = smconfigData(AlertToneIndex + 150)

        'DA set
        If smconfigData(AlertToneIndex + 151) >= frmSmConfig.cboSmConfig_36.Items.Count Then smconfigData(AlertToneIndex + 151) = frmSmConfig.cboSmConfig_36.Items.Count - 1
        frmSmConfig.cboSmConfig_36.SelectedIndex() = smconfigData(AlertToneIndex + 151)

        Dim setval As Integer
        Dim revalue As Double
        If ModelName2 = "DXM_UV688" Then
            ' DXM_UV688 keeps a two-byte value at offsets 129 and 130 in tenths. Outside 100..3000
            ' it is shown as 1880. The value is divided by 10 and formatted with one decimal, so
            ' 1234 shows as 123.4 (decimal separator per current culture).
            setval = HexParser.CombineBytes(smconfigData(AlertToneIndex + 129), smconfigData(AlertToneIndex + 130))
            If setval < 100 Or setval > 3000 Then setval = 1880
            revalue = setval / 10
            frmSmConfig.cboSmConfig_37.Text = revalue.ToString("F1")
        Else
            ' Other models use the byte at offset 152 as a list index into the same combo.
            If smconfigData(AlertToneIndex + 152) >= frmSmConfig.cboSmConfig_37.Items.Count Then smconfigData(AlertToneIndex + 152) = frmSmConfig.cboSmConfig_37.Items.Count - 1
            frmSmConfig.cboSmConfig_37.SelectedIndex() = smconfigData(AlertToneIndex + 152)
        End If

        If smconfigData(AlertToneIndex + 160) >= frmSmConfig.cboSmConfig_38.Items.Count Then smconfigData(AlertToneIndex + 160) = frmSmConfig.cboSmConfig_38.Items.Count - 1
        frmSmConfig.cboSmConfig_38.SelectedIndex() = smconfigData(AlertToneIndex + 160)

        If smconfigData(AlertToneIndex + 7) >= frmSmConfig.cboSmConfig_39.Items.Count Then smconfigData(AlertToneIndex + 7) = frmSmConfig.cboSmConfig_39.Items.Count - 1
        frmSmConfig.cboSmConfig_39.SelectedIndex() = smconfigData(AlertToneIndex + 7)

        If smconfigData(AlertToneIndex + 164) >= frmSmConfig.cboSmConfig_40.Items.Count Then smconfigData(AlertToneIndex + 164) = frmSmConfig.cboSmConfig_40.Items.Count - 1
        frmSmConfig.cboSmConfig_40.SelectedIndex() = smconfigData(AlertToneIndex + 164)

        ' cDCS
        If smconfigData(AlertToneIndex + 219) >= frmSmConfig.cboSmConfig_51.Items.Count Then smconfigData(AlertToneIndex + 219) = 0
        frmSmConfig.cboSmConfig_51.SelectedIndex() = smconfigData(AlertToneIndex + 219)

        ' Menu, Volume gr-3 or 5
        If smconfigData(AlertToneIndex + 232) >= frmSmConfig.cboSmConfig_57.Items.Count Then
            smconfigData(AlertToneIndex + 232) = 0
        End If
        frmSmConfig.cboSmConfig_57.SelectedIndex() = smconfigData(AlertToneIndex + 232)

        ' Menu, SQL gr-3 or 5
        If smconfigData(AlertToneIndex + 231) >= frmSmConfig.cboSmConfig_58.Items.Count Then
            smconfigData(AlertToneIndex + 231) = 3
        End If
        frmSmConfig.cboSmConfig_58.SelectedIndex() = smconfigData(AlertToneIndex + 231)

        'RDT-80
        Call ComboBoxDataLoader.BF5XX_RT_CreateFreqList()
        ' TX Frequency
        Dim value As Integer
        ' Bit 0x40 of byte 230 selects how bytes 96..98 encode the index. When set, it is a 16-bit
        ' value with the low byte first: 44 and 1 give 44 + 1*256 = 300. When clear, three decimal
        ' digits: 3, 0, 0 give 300.
        If smconfigData(AlertToneIndex + 230) And &H40 Then
            value = smconfigData(AlertToneIndex + 96) + (smconfigData(AlertToneIndex + 97) * 256)
            ' In either encoding an out-of-range index is shown as 0, but unlike most settings the
            ' source bytes are not rewritten.
            If value >= frmSmConfig.cboSmConfig_59.Items.Count Then value = 0
        Else
            value = smconfigData(AlertToneIndex + 96) * 100 + smconfigData(AlertToneIndex + 97) * 10 + smconfigData(AlertToneIndex + 98)
            If value >= frmSmConfig.cboSmConfig_59.Items.Count Then value = 0
        End If
        frmSmConfig.cboSmConfig_59.SelectedIndex() = value

        ' TX DCS Code 
        If smconfigData(AlertToneIndex + 90) >= frmSmConfig.cboSmConfig_60.Items.Count Then smconfigData(AlertToneIndex + 90) = 0
        frmSmConfig.cboSmConfig_60.SelectedIndex() = smconfigData(AlertToneIndex + 90)
        ' TX DCS Polar
        If smconfigData(AlertToneIndex + 235) >= frmSmConfig.cboSmConfig_61.Items.Count Then smconfigData(AlertToneIndex + 235) = 0
        frmSmConfig.cboSmConfig_61.SelectedIndex() = smconfigData(AlertToneIndex + 235)
        ' RX DCS Polar
        If smconfigData(AlertToneIndex + 236) >= frmSmConfig.cboSmConfig_62.Items.Count Then smconfigData(AlertToneIndex + 236) = 0
        frmSmConfig.cboSmConfig_62.SelectedIndex() = smconfigData(AlertToneIndex + 236)
        ' RX DCS Code
        If smconfigData(AlertToneIndex + 76) >= frmSmConfig.cboSmConfig_63.Items.Count Then smconfigData(AlertToneIndex + 76) = 0
        frmSmConfig.cboSmConfig_63.SelectedIndex() = smconfigData(AlertToneIndex + 76)
        ' Tx RX PLL Step Size
        If (smconfigData(AlertToneIndex + 240) And &H40) Then
            frmSmConfig.cboSmConfig_64.SelectedIndex() = 1
        Else
            frmSmConfig.cboSmConfig_64.SelectedIndex() = 0
        End If
        If (smconfigData(AlertToneIndex + 240) And &H80) Then
            frmSmConfig.cboSmConfig_65.SelectedIndex() = 1
        Else
            frmSmConfig.cboSmConfig_65.SelectedIndex() = 0
        End If

        '-----------------------------------for ESK_742-------------------------------------------------------
        ' Pre-Emphasis monitoring circuit
        If smconfigData(AlertToneIndex + 11) >= frmSmConfig.cboSmConfig_66.Items.Count Then smconfigData(AlertToneIndex + 11) = 0
        frmSmConfig.cboSmConfig_66.SelectedIndex() = smconfigData(AlertToneIndex + 11)

        ' Boost Circuit
        If smconfigData(AlertToneIndex + 12) >= frmSmConfig.cboSmConfig_67.Items.Count Then smconfigData(AlertToneIndex + 12) = 0
        frmSmConfig.cboSmConfig_67.SelectedIndex() = smconfigData(AlertToneIndex + 12)

        ' Audio Output(Speaker/Earphone)
        Dim AudioCatch As Integer
        ' Only the low two bits of byte 249 hold the audio output choice. The other six bits are
        ' preserved by clearing with &HFC and OR-ing the checked value back in. For example, 0xF7
        ' with a two-item list gives choice 3, reset to 0, so the byte becomes 0xF4.
        AudioCatch = smconfigData(AlertToneIndex + 249) And &H3
        If AudioCatch >= frmSmConfig.cboSmConfig_68.Items.Count Then AudioCatch = 0
        smconfigData(AlertToneIndex + 249) = smconfigData(AlertToneIndex + 249) And &HFC
        smconfigData(AlertToneIndex + 249) = smconfigData(AlertToneIndex + 249) Or AudioCatch
        frmSmConfig.cboSmConfig_68.SelectedIndex() = AudioCatch

        ' Power on BGM 		   
        If smconfigData(AlertToneIndex + 147) >= frmSmConfig.cboSmConfig_69.Items.Count Then smconfigData(AlertToneIndex + 147) = 0
        frmSmConfig.cboSmConfig_69.SelectedIndex() = smconfigData(AlertToneIndex + 147)

        'Tx Timeout Timer
        If smconfigData(AlertToneIndex + 165) >= frmSmConfig.cboSmConfig_41.Items.Count Then smconfigData(AlertToneIndex + 165) = frmSmConfig.cboSmConfig_41.Items.Count - 1
        frmSmConfig.cboSmConfig_41.SelectedIndex() = smconfigData(AlertToneIndex + 165)

        'selftest-low battery pre-alarm sound grade
        If smconfigData(AlertToneIndex + 190) >= frmSmConfig.cboSmConfig_42.Items.Count Then smconfigData(AlertToneIndex + 190) = frmSmConfig.cboSmConfig_42.Items.Count - 1
        frmSmConfig.cboSmConfig_42.SelectedIndex() = smconfigData(AlertToneIndex + 190)

        'selftest-beep tx/rx channel  
        If smconfigData(AlertToneIndex + 183) >= frmSmConfig.cboSmConfig_43.Items.Count Then smconfigData(AlertToneIndex + 183) = frmSmConfig.cboSmConfig_43.Items.Count - 1
        frmSmConfig.cboSmConfig_43.SelectedIndex() = smconfigData(AlertToneIndex + 183)

        'selftest-beep band edge channel  
        If smconfigData(AlertToneIndex + 185) >= frmSmConfig.cboSmConfig_44.Items.Count Then smconfigData(AlertToneIndex + 185) = frmSmConfig.cboSmConfig_44.Items.Count - 1
        frmSmConfig.cboSmConfig_44.SelectedIndex() = smconfigData(AlertToneIndex + 185)

        'selftest-beep band wideness
        If smconfigData(AlertToneIndex + 186) >= frmSmConfig.cboSmConfig_45.Items.Count Then smconfigData(AlertToneIndex + 186) = frmSmConfig.cboSmConfig_45.Items.Count - 1
        frmSmConfig.cboSmConfig_45.SelectedIndex() = smconfigData(AlertToneIndex + 186)

        'selftest-beep mode
        If smconfigData(AlertToneIndex + 187) >= frmSmConfig.cboSmConfig_46.Items.Count Then smconfigData(AlertToneIndex + 187) = frmSmConfig.cboSmConfig_46.Items.Count - 1
        frmSmConfig.cboSmConfig_46.SelectedIndex() = smconfigData(AlertToneIndex + 187)

        'selftest-alarm beep
        If smconfigData(AlertToneIndex + 175) >= frmSmConfig.cboSmConfig_47.Items.Count Then smconfigData(AlertToneIndex + 175) = 0
        frmSmConfig.cboSmConfig_47.SelectedIndex() = smconfigData(AlertToneIndex + 175)

        'selftest-bandedge tolerant freq	
        If smconfigData(AlertToneIndex + 191) >= frmSmConfig.cboSmConfig_48.Items.Count Then
            ' The same empty-list guard as the channel-file fallback: the last index when the list
            ' has items, otherwise 0.
            If frmSmConfig.cboSmConfig_48.Items.Count >= 1 Then
                smconfigData(AlertToneIndex + 191) = frmSmConfig.cboSmConfig_48.Items.Count - 1
            Else
                smconfigData(AlertToneIndex + 191) = 0
            End If
        End If
        frmSmConfig.cboSmConfig_48.SelectedIndex() = smconfigData(AlertToneIndex + 191)

        ' cTone1
        If smconfigData(AlertToneIndex + 35) >= frmSmConfig.cboSmConfig_54.Items.Count Then smconfigData(AlertToneIndex + 35) = 0
        frmSmConfig.cboSmConfig_54.SelectedIndex() = smconfigData(AlertToneIndex + 35)
        ' cTone2
        If smconfigData(AlertToneIndex + 225) >= frmSmConfig.cboSmConfig_55.Items.Count Then smconfigData(AlertToneIndex + 225) = 0
        frmSmConfig.cboSmConfig_55.SelectedIndex() = smconfigData(AlertToneIndex + 225)
        ' 2-tone deTX only
        If smconfigData(AlertToneIndex + 226) >= frmSmConfig.cboSmConfig_56.Items.Count Then smconfigData(AlertToneIndex + 226) = 0
        frmSmConfig.cboSmConfig_56.SelectedIndex() = smconfigData(AlertToneIndex + 226)

        '----------------------------------------------------------------------------
        '-----------------------------------for ESK_742-------------------------------------------------------

        'Rent and Unit Rent (Frequenct)
        smconfigData(DisplayColumnCount + 4) = 0  ' Clear the unused item.
        ' The record is rejected when byte 2 exceeds 0x78, byte 3 is non-zero, or bytes 1 and 2
        ' are both zero. Rejection zeroes bytes 0..3 and selects the first item in both rent
        ' combos.
        If smconfigData(DisplayColumnCount + 2) > &H78 Or smconfigData(DisplayColumnCount + 3) > 0 Or (smconfigData(DisplayColumnCount + 1) = 0 And smconfigData(DisplayColumnCount + 2) = 0) Then
            smconfigData(DisplayColumnCount + 0) = 0  ' Let DTMF always as 0 value when avoid overflow,
            smconfigData(DisplayColumnCount + 1) = 0
            smconfigData(DisplayColumnCount + 2) = 0
            smconfigData(DisplayColumnCount + 3) = 0
            frmSmConfig.cboSmConfig_52.SelectedIndex() = 0
            frmSmConfig.cboSmConfig_Rent_0.SelectedIndex() = 0
        Else
            Dim SmTmp As Integer

            ' Check and change the Rent value
            SmTmp = smconfigData(DisplayColumnCount + 1) + smconfigData(DisplayColumnCount + 2) * 256 + smconfigData(DisplayColumnCount + 3) * 256 * 256

            Dim SmVariable1 As Integer
            Dim SmVariable2 As Integer
            ' SmTmp is split into a main index (units of 72) and a sub-index (units of 3 within
            ' the remainder). For example, 300 gives 300\72 = 4 and (300-288)\3 = 4. The remainder
            ' is below 72, so the sub-index is at most 23.
            SmVariable1 = SmTmp \ 72
            SmVariable2 = (SmTmp - SmVariable1 * 72) \ 3

            ' A main index past the end of cboSmConfig_52 is rejected in the same way as an
            ' invalid record, including zeroing the marker byte.
            If SmVariable1 >= frmSmConfig.cboSmConfig_52.Items.Count Then
                smconfigData(DisplayColumnCount + 0) = 0  ' Let DTMF always as 0 value when avoid overflow,
                smconfigData(DisplayColumnCount + 1) = 0
                smconfigData(DisplayColumnCount + 2) = 0
                smconfigData(DisplayColumnCount + 3) = 0
                frmSmConfig.cboSmConfig_52.SelectedIndex() = 0
                frmSmConfig.cboSmConfig_Rent_0.SelectedIndex() = 0
            Else
                Dim index As Integer
                smconfigData(DisplayColumnCount + 0) = &H5A ' Let DTMF always as "5A" value when value no overflow
                index = SmVariable1
                frmSmConfig.cboSmConfig_52.SelectedIndex() = index

                'this is for LR:16 option
                index = SmVariable2
                frmSmConfig.cboSmConfig_Rent_0.SelectedIndex() = index
            End If
        End If

        ' Talk aroud TX
        Dim talkaroundTXValue As Integer
        ' Talk-around TX uses two bytes with the high byte first: 85 and 128 give 85*256+128 =
        ' 21888.
        talkaroundTXValue = smconfigData(AlertToneIndex + 199) * 256 + smconfigData(AlertToneIndex + 200)
        ' Zero or any value above 49999 is replaced by 21888. The replacement is written back as
        ' high byte 0x55 and low byte 0x80, so the buffer holds the value shown in the text box.
        If talkaroundTXValue = 0 Or talkaroundTXValue > 49999 Then
            talkaroundTXValue = 21888
            smconfigData(AlertToneIndex + 199) = (talkaroundTXValue \ 256) And &HFF
            smconfigData(AlertToneIndex + 200) = (talkaroundTXValue Mod 256) And &HFF
        End If
        frmSmConfig.cboSmConfig_49.Text = talkaroundTXValue

        ' Side Tone Constant
        If smconfigData(AlertToneIndex + 21) Then
            frmSmConfig.chkSmConfig_20.Checked = True
        Else
            frmSmConfig.chkSmConfig_20.Checked = False
        End If

        ' Side Tone mic Ramp Control
        If smconfigData(AlertToneIndex + 14) Then
            frmSmConfig.chkSmConfig_21.Checked = True
        Else
            frmSmConfig.chkSmConfig_21.Checked = False
        End If

        ' Ignition Input
        If smconfigData(AlertToneIndex + 13) Then
            frmSmConfig.chkSmConfig_22.Checked = True
        Else
            frmSmConfig.chkSmConfig_22.Checked = False
        End If

        ' LED
        If smconfigData(AlertToneIndex + 1) Then
            frmSmConfig.chkSmConfig_23.Checked = True
        Else
            frmSmConfig.chkSmConfig_23.Checked = False
        End If

        ' PTT inhibit in CTCSSDCS mode
        If smconfigData(AlertToneIndex + 30) Then
            frmSmConfig.chkSmConfig_18.Checked = True
        Else
            frmSmConfig.chkSmConfig_18.Checked = False
        End If

        ' Tx deviation level reduce
        If smconfigData(AlertToneIndex + 15) Then
            frmSmConfig.chkSmConfig_24.Checked = True
        Else
            frmSmConfig.chkSmConfig_24.Checked = False
        End If

        ' Dithering
        If smconfigData(AlertToneIndex + 32) Then
            frmSmConfig.chkSmConfig_25.Checked = True
        Else
            frmSmConfig.chkSmConfig_25.Checked = False
        End If

        ' Rx RSSI Report
        If smconfigData(AlertToneIndex + 0) Then
            frmSmConfig.chkSmConfig_26.Checked = True
        Else
            frmSmConfig.chkSmConfig_26.Checked = False
        End If

        'A1170C Code Plug
        If smconfigData(AlertToneIndex + 110) Then
            frmSmConfig.chkSmConfig_27.Checked = True
        Else
            frmSmConfig.chkSmConfig_27.Checked = False
        End If

        ' T1700C Code Plug
        If smconfigData(AlertToneIndex + 111) Then
            frmSmConfig.chkSmConfig_29.Checked = True
        Else
            frmSmConfig.chkSmConfig_29.Checked = False
        End If

        ' Burst Power 
        If smconfigData(AlertToneIndex + 22) Then
            frmSmConfig.chkSmConfig_30.Checked = True
        Else
            frmSmConfig.chkSmConfig_30.Checked = False
        End If

        ' ASD Control
        If smconfigData(AlertToneIndex + 2) Then
            frmSmConfig.chkSmConfig_31.Checked = True
        Else
            frmSmConfig.chkSmConfig_31.Checked = False
        End If

        ' sWV
        If smconfigData(AlertToneIndex + 148) Then
            frmSmConfig.chkSmConfig_32.Checked = True
        Else
            frmSmConfig.chkSmConfig_32.Checked = False
        End If

        ' Single burst release
        If smconfigData(AlertToneIndex + 153) Then
            frmSmConfig.chkSmConfig_33.Checked = True
        Else
            frmSmConfig.chkSmConfig_33.Checked = False
        End If

        ' Talk after DTMF
        If smconfigData(AlertToneIndex + 155) Then
            frmSmConfig.chkSmConfig_34.Checked = True
        Else
            frmSmConfig.chkSmConfig_34.Checked = False
        End If

        'Noise Blanker
        If smconfigData(AlertToneIndex + 5) Then
            frmSmConfig.chkSmConfig_35.Checked = True
        Else
            frmSmConfig.chkSmConfig_35.Checked = False
        End If

        'Tx Time Out Timer
        If smconfigData(AlertToneIndex + 161) Then
            frmSmConfig.chkSmConfig_36.Checked = True
        Else
            frmSmConfig.chkSmConfig_36.Checked = False
        End If

        ' ASFK 
        If smconfigData(AlertToneIndex + 163) Then
            frmSmConfig.chkSmConfig_37.Checked = True
        Else
            frmSmConfig.chkSmConfig_37.Checked = False
        End If

        'FilterBypass
        If smconfigData(AlertToneIndex + 179) Then
            frmSmConfig.chkSmConfig_38.Checked = True
        Else
            frmSmConfig.chkSmConfig_38.Checked = False
        End If

        'Carplay mode
        If smconfigData(AlertToneIndex + 201) = 1 Then
            frmSmConfig.chkSmConfig_47.Checked = True
        Else
            smconfigData(AlertToneIndex + 201) = 0
            frmSmConfig.chkSmConfig_47.Checked = False
        End If

        ' CMP-201 (DCS function)
        If smconfigData(AlertToneIndex + 76) Then
            frmSmConfig.chkSmConfig_39.Checked = True
        Else
            frmSmConfig.chkSmConfig_39.Checked = False
        End If

        ' FFSK Data Bypass
        If smconfigData(AlertToneIndex + 77) Then
            frmSmConfig.chkSmConfig_40.Checked = True
        Else
            frmSmConfig.chkSmConfig_40.Checked = False
        End If

        '----Do Not Disturb
        If smconfigData(AlertToneIndex + 51) Then
            frmSmConfig.chkSmConfig_41.Checked = True
        Else
            frmSmConfig.chkSmConfig_41.Checked = False
        End If
    
        'selftest-low battery pre-alarming
        If smconfigData(AlertToneIndex + 158) Then
            frmSmConfig.chkSmConfig_42.Checked = True
        Else
            frmSmConfig.chkSmConfig_42.Checked = False
        End If

        'selftest-beep tx/rx channel
        If smconfigData(AlertToneIndex + 192) Then
            frmSmConfig.chkSmConfig_43.Checked = True
        Else
            frmSmConfig.chkSmConfig_43.Checked = False
        End If

        ' for the KB3 key function
        If (ModelName2 = "YT_T868_D1B1") Then
            frmKeyBoard.lblKeyBoard_4.Visible = frmSmConfig.chkSmConfig_43.Checked
            frmKeyBoard.cboKeyBoard_4.Visible = frmSmConfig.chkSmConfig_43.Checked
        End If

        'selftest-beep BandEdge
        If smconfigData(AlertToneIndex + 193) Then
            frmSmConfig.chkSmConfig_44.Checked = True
        Else
            frmSmConfig.chkSmConfig_44.Checked = False
        End If

        ' powerOutput
        If (smconfigData(AlertToneIndex + 198) And &H1) Then
            frmSmConfig.chkSmConfig_45.Checked = True
        Else
            frmSmConfig.chkSmConfig_45.Checked = False
        End If

        ' VOX1  
        If (smconfigData(AlertToneIndex + 198) And &H2) Then
            frmSmConfig.chkSmConfig_46.Checked = True
        Else
            frmSmConfig.chkSmConfig_46.Checked = False
        End If

        ' VOX2  
        If (smconfigData(AlertToneIndex + 198) And &H4) Then
            frmSmConfig.chkSmConfig_48.Checked = True
        Else
            frmSmConfig.chkSmConfig_48.Checked = False
        End If

        ' VOX3  
        If (smconfigData(AlertToneIndex + 198) And &H8) Then
            frmSmConfig.chkSmConfig_49.Checked = True
        Else
            frmSmConfig.chkSmConfig_49.Checked = False
        End If

        ' VOX4  
        If (smconfigData(AlertToneIndex + 198) And &H10) Then
            frmSmConfig.chkSmConfig_50.Checked = True
        Else
            frmSmConfig.chkSmConfig_50.Checked = False
        End If

        ' VOX5  
        If (smconfigData(AlertToneIndex + 198) And &H20) Then
            frmSmConfig.chkSmConfig_51.Checked = True
        Else
            frmSmConfig.chkSmConfig_51.Checked = False
        End If

        ' vRF Control  
        If (smconfigData(AlertToneIndex + 198) And &H40) Then
            frmSmConfig.chkSmConfig_52.Checked = True

            ' Header recolouring covers rows from BankOffset to the last row. It is skipped when
            ' the grid has no row at BankOffset, and when that first row's header already has the
            ' target colour. Only that one row is tested.
            With frmChannel.dgvChInfo
                If (.Rows.Count > BankOffset) Then
                    If (.Rows(BankOffset).HeaderCell.Style.BackColor <> Color.LightGray) Then
                        RadioConfig.SetHeaderColorRange(Color.LightGray, BankOffset, .Rows.Count - 1)
                    End If
                End If
            End With
        Else
            frmSmConfig.chkSmConfig_52.Checked = False

            ' When vRF is clear, the same range is returned to HighlightColor, checked against the
            ' same single row.
            With frmChannel.dgvChInfo
                If (.Rows.Count > BankOffset) Then
                    If (.Rows(BankOffset).HeaderCell.Style.BackColor <> HighlightColor) Then
                        RadioConfig.SetHeaderColorRange(HighlightColor, BankOffset, .Rows.Count - 1)
                    End If
                End If
            End With
        End If

        ' vGR    
        If (smconfigData(AlertToneIndex + 198) And &H80) Then
            frmSmConfig.chkSmConfig_53.Checked = True
        Else
            frmSmConfig.chkSmConfig_53.Checked = False
        End If

        '---------------------------For ESK_742---------------------------

        ' vMON
        If (smconfigData(AlertToneIndex + 230) And &H2) Then
            frmSmConfig.chkSmConfig_54.Checked = True
        Else
            frmSmConfig.chkSmConfig_54.Checked = False
        End If

        ' vPA
        If (smconfigData(AlertToneIndex + 230) And &H4) Then
            frmSmConfig.chkSmConfig_55.Checked = True
        Else
            frmSmConfig.chkSmConfig_55.Checked = False
        End If

        ' vRFIC
        If (smconfigData(AlertToneIndex + 230) And &H18) = &H8 Then
            frmSmConfig.chkSmConfig_56.Checked = True
        Else
            frmSmConfig.chkSmConfig_56.Checked = False
        End If

        ' vRX
        If (smconfigData(AlertToneIndex + 238) And &H1) = 1 Then
            frmSmConfig.chkSmConfig_57.Checked = True
        Else
            frmSmConfig.chkSmConfig_57.Checked = False
        End If

        ' vTX
        If (smconfigData(AlertToneIndex + 238) And &H2) = 2 Then
            frmSmConfig.chkSmConfig_58.Checked = True
        Else
            frmSmConfig.chkSmConfig_58.Checked = False
        End If

        ' vCONV2
        If (smconfigData(AlertToneIndex + 230) And &H80) = &H80 Then
            frmSmConfig.chkSmConfig_59.Checked = True
        Else
            frmSmConfig.chkSmConfig_59.Checked = False
        End If

        ' vCONV3
        If (smconfigData(AlertToneIndex + 238) And &H4) = &H4 Then
            frmSmConfig.chkSmConfig_60.Checked = True
        Else
            frmSmConfig.chkSmConfig_60.Checked = False
        End If

        ' vCONV4
        If (smconfigData(AlertToneIndex + 238) And &H8) = &H8 Then
            frmSmConfig.chkSmConfig_61.Checked = True
        Else
            frmSmConfig.chkSmConfig_61.Checked = False
        End If

        ' vFC
        If (smconfigData(AlertToneIndex + 238) And &H10) = &H10 Then
            frmSmConfig.chkSmConfig_62.Checked = True
        Else
            frmSmConfig.chkSmConfig_62.Checked = False
        End If

        ' vVCTCXO
        If (smconfigData(AlertToneIndex + 238) And &H20) = &H20 Then
            frmSmConfig.chkSmConfig_63.Checked = True
        Else
            frmSmConfig.chkSmConfig_63.Checked = False
        End If

        ' vI2C
        If (smconfigData(AlertToneIndex + 238) And &H40) = &H40 Then
            frmSmConfig.chkSmConfig_64.Checked = True
        Else
            frmSmConfig.chkSmConfig_64.Checked = False
        End If

        ' vLIC
        If (smconfigData(AlertToneIndex + 238) And &H80) = &H80 Then
            frmSmConfig.chkSmConfig_65.Checked = True
        Else
            frmSmConfig.chkSmConfig_65.Checked = False
        End If

        ' vCONV1
        If (smconfigData(AlertToneIndex + 240) And &H1) = &H1 Then
            frmSmConfig.chkSmConfig_69.Checked = True
        Else
            frmSmConfig.chkSmConfig_69.Checked = False
        End If

        ' vLD2
        If (smconfigData(AlertToneIndex + 240) And &H2) = &H2 Then
            frmSmConfig.chkSmConfig_66.Checked = True
        Else
            frmSmConfig.chkSmConfig_66.Checked = False
        End If

        ' vPLLREF
        If (smconfigData(AlertToneIndex + 240) And &H4) = &H4 Then
            frmSmConfig.chkSmConfig_70.Checked = True
        Else
            frmSmConfig.chkSmConfig_70.Checked = False
        End If

        ' vOP2
        If (smconfigData(AlertToneIndex + 240) And &H10) = &H10 Then
            frmSmConfig.chkSmConfig_67.Checked = True
        Else
            frmSmConfig.chkSmConfig_67.Checked = False
        End If

        ' vOP
        If (smconfigData(AlertToneIndex + 240) And &H20) = &H20 Then
            frmSmConfig.chkSmConfig_68.Checked = True
        Else
            frmSmConfig.chkSmConfig_68.Checked = False
        End If

        ' vDEMOD
        If (smconfigData(AlertToneIndex + 242) And &H80) = &H80 Then
            frmSmConfig.chkSmConfig_71.Checked = True
        Else
            frmSmConfig.chkSmConfig_71.Checked = False
        End If

        ' vSYNTH
        If (smconfigData(AlertToneIndex + 242) And &H4) = &H4 Then
            frmSmConfig.chkSmConfig_72.Checked = True
        Else
            frmSmConfig.chkSmConfig_72.Checked = False
        End If

        ' vCODEC
        If (smconfigData(AlertToneIndex + 242) And &H8) = &H8 Then
            frmSmConfig.chkSmConfig_73.Checked = True
        Else
            frmSmConfig.chkSmConfig_73.Checked = False
        End If

        ' vEPROM
        If (smconfigData(AlertToneIndex + 242) And &H10) = &H10 Then
            frmSmConfig.chkSmConfig_74.Checked = True
        Else
            frmSmConfig.chkSmConfig_74.Checked = False
        End If

        ' vFLASH
        If (smconfigData(AlertToneIndex + 242) And &H20) = &H20 Then
            frmSmConfig.chkSmConfig_75.Checked = True
        Else
            frmSmConfig.chkSmConfig_75.Checked = False
        End If

        ' IdleTimer
        If (smconfigData(AlertToneIndex + 240) And &H8) = &H8 Then
            frmSmConfig.chkSmConfig_76.Checked = True
        Else
            frmSmConfig.chkSmConfig_76.Checked = False
        End If

        '---------------------------For ESK_742---------------------------

        '------------------------------------------For Earphone---------------------------------
        'Earphone Mute
        If smconfigData(AlertToneIndex + 28) Then
            frmSmConfig.chkSmConfig_9.Checked = True
        Else
            frmSmConfig.chkSmConfig_9.Checked = False
        End If

        ' Passing True performs any layout deferred since SuspendLayout at the start, now that all
        ' values are in place.
        frmSmConfig.ResumeLayout(True)

        AppState.EndSession()
        Return True
' Reached only through On Error. It repeats the layout resume and session end so the form and
' session are not left open after a failure, then logs with a fixed location string.
ErrHandler:
        frmSmConfig.ResumeLayout(True)

        AppState.EndSession()
        AppLogger.LogError("modSmConfig->SmConfigFetchConfig")
        Return False
    End Function

End Module
