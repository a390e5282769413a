' Keeps the shared byte buffer gbytMcuFlash in step with the form's train-configuration controls,
' writing into a block that starts 199 bytes past giSETMOMDE_ADDR_START. Each control's Tag picks
' the target byte offset and bit field. Combo boxes store their SelectedIndex as a whole byte, a
' 4-bit nibble or a 2-bit field, and the four text boxes store a number from 0 to 9999 as two
' little-endian bytes at offsets 0, 2, 4 and 6. Several combos share one byte, so each partial
' write masks in only its own bits and keeps the rest. When a text box loses focus, its text is
' rebuilt from the stored bytes, and all three handlers do nothing unless giPcProgramOptMask is 0.
Partial Public Class frmTrainConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every combo box listed and writes the newly selected list position straight into
    ''' gbytMcuFlash. The stored value is the position, not the item text, so the order of each
    ''' combo's items fixes the byte values the buffer receives. The sender's Tag, not its name,
    ''' picks the offset and field, so giving a combo another Tag makes it write to another place.
    ''' </summary>
    Private Sub cboTrainConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cboTrainConfig_21.SelectedIndexChanged, cboTrainConfig_31.SelectedIndexChanged, _
        cboTrainConfig_41.SelectedIndexChanged, cboTrainConfig_44.SelectedIndexChanged, _
        cboTrainConfig_52.SelectedIndexChanged, cboTrainConfig_62.SelectedIndexChanged, _
        cboTrainConfig_65.SelectedIndexChanged, cboTrainConfig_73.SelectedIndexChanged, _
        cboTrainConfig_5.SelectedIndexChanged, cboTrainConfig_6.SelectedIndexChanged, _
        cboTrainConfig_4.SelectedIndexChanged, cboTrainConfig_7.SelectedIndexChanged, _
        cboTrainConfig_11.SelectedIndexChanged, cboTrainConfig_10.SelectedIndexChanged, _
        cboTrainConfig_12.SelectedIndexChanged, cboTrainConfig_13.SelectedIndexChanged, _
        cboTrainConfig_9.SelectedIndexChanged, cboTrainConfig_8.SelectedIndexChanged, _
        cboTrainConfig_15.SelectedIndexChanged, cboTrainConfig_14.SelectedIndexChanged, _
        cboTrainConfig_16.SelectedIndexChanged, cboTrainConfig_22.SelectedIndexChanged, _
        cboTrainConfig_20.SelectedIndexChanged, cboTrainConfig_17.SelectedIndexChanged, _
        cboTrainConfig_19.SelectedIndexChanged, cboTrainConfig_18.SelectedIndexChanged, _
        cboTrainConfig_39.SelectedIndexChanged, cboTrainConfig_38.SelectedIndexChanged, _
        cboTrainConfig_34.SelectedIndexChanged, cboTrainConfig_37.SelectedIndexChanged, _
        cboTrainConfig_36.SelectedIndexChanged, cboTrainConfig_35.SelectedIndexChanged, _
        cboTrainConfig_40.SelectedIndexChanged, cboTrainConfig_42.SelectedIndexChanged, _
        cboTrainConfig_25.SelectedIndexChanged, cboTrainConfig_24.SelectedIndexChanged, _
        cboTrainConfig_23.SelectedIndexChanged, cboTrainConfig_27.SelectedIndexChanged, _
        cboTrainConfig_26.SelectedIndexChanged, cboTrainConfig_32.SelectedIndexChanged, _
        cboTrainConfig_30.SelectedIndexChanged, cboTrainConfig_29.SelectedIndexChanged, _
        cboTrainConfig_28.SelectedIndexChanged, cboTrainConfig_33.SelectedIndexChanged, _
        cboTrainConfig_43.SelectedIndexChanged, cboTrainConfig_54.SelectedIndexChanged, _
        cboTrainConfig_53.SelectedIndexChanged, cboTrainConfig_47.SelectedIndexChanged, _
        cboTrainConfig_46.SelectedIndexChanged, cboTrainConfig_45.SelectedIndexChanged, _
        cboTrainConfig_49.SelectedIndexChanged, cboTrainConfig_48.SelectedIndexChanged, _
        cboTrainConfig_50.SelectedIndexChanged, cboTrainConfig_51.SelectedIndexChanged, _
        cboTrainConfig_55.SelectedIndexChanged, cboTrainConfig_64.SelectedIndexChanged, _
        cboTrainConfig_63.SelectedIndexChanged, cboTrainConfig_57.SelectedIndexChanged, _
        cboTrainConfig_56.SelectedIndexChanged, cboTrainConfig_58.SelectedIndexChanged, _
        cboTrainConfig_60.SelectedIndexChanged, cboTrainConfig_59.SelectedIndexChanged, _
        cboTrainConfig_61.SelectedIndexChanged, cboTrainConfig_67.SelectedIndexChanged, _
        cboTrainConfig_66.SelectedIndexChanged, cboTrainConfig_68.SelectedIndexChanged, _
        cboTrainConfig_72.SelectedIndexChanged, cboTrainConfig_71.SelectedIndexChanged, _
        cboTrainConfig_75.SelectedIndexChanged, cboTrainConfig_74.SelectedIndexChanged, _
        cboTrainConfig_69.SelectedIndexChanged, cboTrainConfig_70.SelectedIndexChanged
        ' Offset of the one byte the chosen case changes; every case below touches exactly one
        ' byte.
        Dim iAddr_Start As Integer

        ' Any non-zero giPcProgramOptMask makes this handler a no-op, so selections made while it
        ' is set never reach the buffer.
        If giPcProgramOptMask = 0 Then
            ' Tag goes through CInt, so each combo must carry a numeric Tag; a Tag with no
            ' matching Case falls through the Select and writes nothing.
            Select Case CInt(DirectCast(sender, System.Windows.Forms.ComboBox).Tag)
                ' These eight Tags leave the buffer unchanged; the early Exit Sub has the same
                ' effect as giving them no Case at all.
                Case 21, 31, 41, 44, 52, 62, 65, 73
                    Exit Sub
                ' Offset 8 holds two 4-bit fields: Tag 4 owns the low nibble and Tag 9 the high
                ' one, so the mask &HF0 keeps Tag 9's bits. This case reads cboTrainConfig_4 by
                ' name rather than through sender, so it gives the right value only while that
                ' control carries Tag 4.
                Case 4
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 8
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or (cboTrainConfig_4.SelectedIndex)
                Case 5
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 9
                    ' Whole-byte fields such as this one take the index unmasked and overwrite all
                    ' eight bits of their offset.
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_5.SelectedIndex
                Case 6
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 11
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_6.SelectedIndex
                Case 7
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 13
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_7.SelectedIndex
                Case 8
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 15
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_8.SelectedIndex
                ' High nibble of offset 8: the mask &HF keeps Tag 4's low nibble, then the index
                ' is shifted up four bits, so the list must hold at most 16 items for the value to
                ' fit in the nibble.
                Case 9
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 8
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or (cboTrainConfig_9.SelectedIndex << 4)
                Case 10
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 10
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_10.SelectedIndex
                Case 11
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 12
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_11.SelectedIndex
                Case 12
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 14
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_12.SelectedIndex
                Case 13
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 16
                    gbytMcuFlash(iAddr_Start + 0) = cboTrainConfig_13.SelectedIndex
                ' From here the value comes from sender rather than from a named control. Offset
                ' 19 is split between Tag 14 (low nibble) and Tag 15 (high nibble), the same
                ' pairing used for offsets 21, 25, 27, 31, 33, 37, 39, 43, 45, 49 and 51.
                Case 14
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 19
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                ' Worked example: if offset 19 holds &H37 and this combo selects index 5, &H37 And
                ' &HF gives &H07, 5 << 4 gives &H50, and the stored byte becomes &H57, leaving Tag
                ' 14's 7 untouched.
                Case 15
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 19
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 16
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 20
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 17
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 21
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 18
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 21
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 19
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 22
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Offset 17 is packed as 2-bit fields: Tag 20 uses bits 0-1 (mask &HFC) and Tag 30
                ' bits 2-3 (mask &HF3), and both keep bits 4-7. Each list needs at most four
                ' items, because an index of 4 here would set bit 2, which belongs to Tag 30.
                Case 20
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 17
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HFC) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 0)
                Case 22
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 23
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 23
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 24
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 24
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 25
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 25
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 25
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 26
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 26
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 27
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 27
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 28
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 27
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 29
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 28
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Second 2-bit field of offset 17: with &H01 stored and index 3, (&H01 And &HF3)
                ' Or (3 << 2) = &H0D, so Tag 20's value 1 stays in bits 0-1.
                Case 30
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 17
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF3) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 2)
                Case 32
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 29
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 33
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 30
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 34
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 31
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 35
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 31
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 36
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 32
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 37
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 33
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 38
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 33
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 39
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 34
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Offset 18 carries four 2-bit fields shared by Tags 40, 51, 61 and 72 in bits
                ' 0-1, 2-3, 4-5 and 6-7; each case clears only its own pair before merging in the
                ' index.
                Case 40
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 18
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HFC) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 0)
                Case 42
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 35
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 43
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 36
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 45
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 37
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 46
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 37
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 47
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 38
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 48
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 39
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 49
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 39
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 50
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 40
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Worked example for bits 2-3: with &HB4 stored and index 2, &HB4 And &HF3 = &HB0,
                ' 2 << 2 = &H08, and the result is &HB8, so the other three pairs keep their
                ' values.
                Case 51
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 18
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF3) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 2)
                Case 53
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 41
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 54
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 42
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 55
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 43
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 56
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 43
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 57
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 44
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 58
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 45
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 59
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 45
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 60
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 46
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Bits 4-5 of offset 18: the mask &HCF clears just that pair before the index,
                ' shifted left by 4, is merged in.
                Case 61
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 18
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HCF) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 63
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 47
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 64
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 48
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 66
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 49
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 67
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 49
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 68
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 50
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 69
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 51
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF0) Or CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex)
                Case 70
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 51
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &HF) Or _
                        (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 4)
                Case 71
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 52
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' Top pair of offset 18: the mask &H3F keeps bits 0-5, and a shift of 6 puts the
                ' index into bits 6-7, so index 3 becomes &HC0.
                Case 72
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 18
                    gbytMcuFlash(iAddr_Start + 0) = (gbytMcuFlash(iAddr_Start + 0) And &H3F) Or (CByte(DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex) << 6)
                Case 74
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 53
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
                Case 75
                    ' Offset 54 is the highest byte this handler writes; the combo fields lie
                    ' between offsets 8 and 54, above the four two-byte numbers at offsets 0 to 7.
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 54
                    gbytMcuFlash(iAddr_Start + 0) = DirectCast(sender, System.Windows.Forms.ComboBox).SelectedIndex
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Parses one of the four numeric boxes on every text change and stores it as a 16-bit
    ''' little-endian value at the offset its Tag selects. The buffer is therefore updated while the
    ''' user is still typing, not only when editing ends.
    ''' </summary>
    Private Sub txtTrainConfig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtTrainConfig_0.TextChanged, txtTrainConfig_1.TextChanged, _
        txtTrainConfig_2.TextChanged, txtTrainConfig_3.TextChanged
        Dim iAddr_Start As Integer
        Dim iValue As Integer

        ' Same gate as the combo handler: while giPcProgramOptMask is non-zero, typed text is not
        ' stored.
        If giPcProgramOptMask = 0 Then
            Select Case CInt(DirectCast(sender, System.Windows.Forms.TextBox).Tag)
                ' Tags 0, 1, 2 and 3 map to offsets 0, 4, 2 and 6, so Tag order does not follow
                ' byte order.
                Case 0
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 0
                    If IsNumeric(txtTrainConfig_0.Text) Then
                        ' The text is read as a Double, clamped to 0..9999, then converted by
                        ' CInt, which rounds halves to even: "-5" stores 0, "12000" stores 9999
                        ' and "12.5" stores 12.
                        iValue = CInt(Math.Max(0, Math.Min(9999, CDbl(txtTrainConfig_0.Text))))
                        If iValue > 9999 Then iValue = 9999
                        ' Low byte first: 1234 is &H04D2, so the first byte gets 210 (&HD2) and
                        ' the next gets 4.
                        gbytMcuFlash(iAddr_Start + 0) = iValue Mod 256
                        gbytMcuFlash(iAddr_Start + 1) = iValue \ 256
                    Else
                        ' Non-numeric text, including an empty box, clears the box and puts &HFF
                        ' in both bytes. Clearing Text raises TextChanged again, and that nested
                        ' call sees an empty, non-numeric box and writes the same two &HFF bytes.
                        txtTrainConfig_0.Text = ""
                        gbytMcuFlash(iAddr_Start + 0) = &HFF
                        gbytMcuFlash(iAddr_Start + 1) = &HFF
                    End If
                Case 1
                    ' Tag 1 uses offsets 4 and 5; the parse, the clamp and the &HFF fallback work
                    ' exactly as for Tag 0.
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 4
                    If IsNumeric(txtTrainConfig_1.Text) Then
                        iValue = CInt(Math.Max(0, Math.Min(9999, CDbl(txtTrainConfig_1.Text))))
                        If iValue > 9999 Then iValue = 9999
                        gbytMcuFlash(iAddr_Start + 0) = iValue Mod 256
                        gbytMcuFlash(iAddr_Start + 1) = iValue \ 256
                    Else
                        txtTrainConfig_1.Text = ""
                        gbytMcuFlash(iAddr_Start + 0) = &HFF
                        gbytMcuFlash(iAddr_Start + 1) = &HFF
                    End If
                Case 2
                    ' Tag 2 uses offsets 2 and 3, which lie between Tag 0's and Tag 1's bytes.
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 2
                    If IsNumeric(txtTrainConfig_2.Text) Then
                        iValue = CInt(Math.Max(0, Math.Min(9999, CDbl(txtTrainConfig_2.Text))))
                        If iValue > 9999 Then iValue = 9999
                        gbytMcuFlash(iAddr_Start + 0) = iValue Mod 256
                        gbytMcuFlash(iAddr_Start + 1) = iValue \ 256
                    Else
                        txtTrainConfig_2.Text = ""
                        gbytMcuFlash(iAddr_Start + 0) = &HFF
                        gbytMcuFlash(iAddr_Start + 1) = &HFF
                    End If
                Case 3
                    ' Tag 3 uses offsets 6 and 7, the last two bytes before the first combo field
                    ' at offset 8.
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 6
                    If IsNumeric(txtTrainConfig_3.Text) Then
                        iValue = CInt(Math.Max(0, Math.Min(9999, CDbl(txtTrainConfig_3.Text))))
                        If iValue > 9999 Then iValue = 9999
                        gbytMcuFlash(iAddr_Start + 0) = iValue Mod 256
                        gbytMcuFlash(iAddr_Start + 1) = iValue \ 256
                    Else
                        txtTrainConfig_3.Text = ""
                        gbytMcuFlash(iAddr_Start + 0) = &HFF
                        gbytMcuFlash(iAddr_Start + 1) = &HFF
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' When a numeric box loses focus, its text is rebuilt from the two stored bytes, so the box
    ''' shows the clamped and rounded value that was actually saved. Typing 12000, for example,
    ''' leaves the box showing the stored 9999 as formatted by FormatString_Left.
    ''' </summary>
    Private Sub txtTrainConfig_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtTrainConfig_0.LostFocus, txtTrainConfig_1.LostFocus, _
        txtTrainConfig_2.LostFocus, txtTrainConfig_3.LostFocus
        Dim iAddr_Start As Integer
        Dim iValue As Integer

        ' With a non-zero mask the box keeps whatever the user typed, since nothing was stored for
        ' it.
        If giPcProgramOptMask = 0 Then
            Select Case CInt(DirectCast(sender, System.Windows.Forms.TextBox).Tag)
                Case 0
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 0
                    ' Only numeric text is redisplayed. An empty box, whose bytes TextChanged set
                    ' to &HFF, stays empty instead of showing the 65535 those bytes would decode
                    ' to.
                    If IsNumeric(txtTrainConfig_0.Text) Then
                        ' Little-endian reassembly, the inverse of TextChanged: bytes 210 and 4
                        ' give 210 + (4 << 8) = 1234. The CInt is needed because Visual Basic
                        ' masks a Byte's shift count to three bits, so a Byte shifted by 8 would
                        ' not move at all.
                        iValue = gbytMcuFlash(iAddr_Start + 0) + (CInt(gbytMcuFlash(iAddr_Start + 1)) << 8)
                        ' Assigning Text raises TextChanged when the text differs, which parses
                        ' the new text and stores it again.
                        txtTrainConfig_0.Text = FormatString_Left(iValue, "0", 4)
                    End If
                Case 1
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 4
                    ' Reads offsets 4 and 5, matching where TextChanged stores Tag 1's value.
                    If IsNumeric(txtTrainConfig_1.Text) Then
                        iValue = gbytMcuFlash(iAddr_Start + 0) + (CInt(gbytMcuFlash(iAddr_Start + 1)) << 8)
                        txtTrainConfig_1.Text = FormatString_Left(iValue, "0", 4)
                    End If
                Case 2
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 2
                    ' Reads offsets 2 and 3 for Tag 2, again matching the TextChanged layout.
                    If IsNumeric(txtTrainConfig_2.Text) Then
                        iValue = gbytMcuFlash(iAddr_Start + 0) + (CInt(gbytMcuFlash(iAddr_Start + 1)) << 8)
                        txtTrainConfig_2.Text = FormatString_Left(iValue, "0", 4)
                    End If
                Case 3
                    iAddr_Start = giSETMOMDE_ADDR_START + 199 + 6
                    ' Reads offsets 6 and 7 for Tag 3, the last of the four two-byte numbers.
                    If IsNumeric(txtTrainConfig_3.Text) Then
                        iValue = gbytMcuFlash(iAddr_Start + 0) + (CInt(gbytMcuFlash(iAddr_Start + 1)) << 8)
                        txtTrainConfig_3.Text = FormatString_Left(iValue, "0", 4)
                    End If
            End Select
        End If
    End Sub

End Class
