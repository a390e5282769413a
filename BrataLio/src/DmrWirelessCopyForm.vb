''' <summary>
''' Binds one block of the in-memory image gbytMcuFlash to the controls of frmDmrWirelessCopy,
''' turning bytes at fixed offsets from RegisterBase into combo selections, check boxes and a number
''' in a text box. InitializeForm runs the first setup: it suspends events and layout, calls
''' ApplyCaptions, then PopulateControls, and sets IsLoaded before restoring layout and events.
''' PopulateControls also writes defaults back into the image wherever a byte is out of range, so
''' showing the form can change the stored data. RefreshFromMirror re-runs PopulateControls later,
''' but only once IsLoaded is set and ModeGate.ExtFuncEnabled is True.
''' </summary>
Module DmrWirelessCopyForm

    ''' <summary>
    ''' Every access below is RegisterBase plus an offset from &amp;HA6 to &amp;HB6, so each one
    ''' falls between RegisterBase and RegisterEnd.
    ''' </summary>
    Friend RegisterBase As Int32 = &H84000
    Friend RegisterEnd As Int32 = &H85FFF

    ''' <summary>
    ''' Set only by InitializeForm, after the controls are filled; while it is False,
    ''' RefreshFromMirror does nothing.
    ''' </summary>
    Friend IsLoaded As Boolean = False

    Public Function InitializeForm() As Boolean

        ' Events stay suspended from here until ResumeEvents, so every value set by ApplyCaptions
        ' and PopulateControls is assigned while they are off.
        SuspendEvents(frmDmrWirelessCopy)

        'SuspendLayouts: to save time.
        frmDmrWirelessCopy.SuspendLayout()

        ' PopulateControls makes its own Inc/Dec pair inside this one, so the calls nest and each
        ' Inc has one matching Dec.
        ProgramOptMask_Inc()
        ' ApplyCaptions runs first and hides the unused controls, but PopulateControls still fills
        ' all five combos whether or not they are visible.
        ApplyCaptions()
        PopulateControls()
        IsLoaded = True
        ProgramOptMask_Dec()

        'ResumeLayouts doesn't force the form to update to keep the UI responsive
        'As a result, we have to force it to update now, otherwise it will take
        'an extra button press to get the UI to update.
        frmDmrWirelessCopy.ResumeLayout(True)

        'this calls DoEvent so that _Controls will be able to update before control events are turned back on
        PumpEvents(frmDmrWirelessCopy, 3)
        ResumeEvents(frmDmrWirelessCopy)

        Return True

    End Function

    ''' <summary>
    ''' Fills each control from its byte and stores a default for any byte it cannot show. As a
    ''' result, every byte handled here holds a value the controls can display.
    ''' </summary>
    Public Function PopulateControls() As Boolean

        ProgramOptMask_Inc()

        'Disable updating the comboboxes to prevent flickering
        For Each ControlGroup As Control In frmDmrWirelessCopy.Controls
            ' BeginUpdate reaches combos on the form itself and one level down inside containers;
            ' combos nested any deeper are not covered.
            If TypeOf ControlGroup Is ComboBox Then
                CType(ControlGroup, ComboBox).BeginUpdate()
            End If
            If ControlGroup.HasChildren = True Then
                For Each Control As Control In ControlGroup.Controls
                    If TypeOf Control Is ComboBox Then
                        CType(Control, ComboBox).BeginUpdate()
                    End If
                Next
            End If
        Next

        'clearing and populatin the combos
        frmDmrWirelessCopy.cboDmrWirelessCopy_1.Items.Clear() 'Channel Select
        ' Item i-1 holds the text i, so the stored byte is a zero-based channel index. With a
        ' total of 0 or less, the list stays empty.
        For i As Int32 = 1 To giChannelNumTotal
            frmDmrWirelessCopy.cboDmrWirelessCopy_1.Items.Add(CStr(i))
        Next

        ' With 32 channels, a stored 40 is not below Count 32, so it is reset to 0, which is
        ' channel 1. With an empty list, any byte is reset to 0, and SelectComboIndex then rejects
        ' it.
        If (gbytMcuFlash(RegisterBase + &HA9) >= frmDmrWirelessCopy.cboDmrWirelessCopy_1.Items.Count) Then
            gbytMcuFlash(RegisterBase + &HA9) = 0
        End If

        SelectComboIndex(frmDmrWirelessCopy.cboDmrWirelessCopy_1, gbytMcuFlash(RegisterBase + &HA9))

        frmDmrWirelessCopy.cboDmrWirelessCopy_2.Items.Clear() ' wireless channel
        For i As Int32 = 1 To giChannelNumTotal
            frmDmrWirelessCopy.cboDmrWirelessCopy_2.Items.Add(CStr(i))
        Next

        ' An out-of-range byte falls back to index 15 (channel 16), or to the last channel if
        ' there are fewer. For example, with 8 channels a stored 20 becomes 7.
        If (gbytMcuFlash(RegisterBase + &HAA) >= frmDmrWirelessCopy.cboDmrWirelessCopy_2.Items.Count) Then
            If (giChannelNumTotal >= 16) Then
                gbytMcuFlash(RegisterBase + &HAA) = 15
            ElseIf (giChannelNumTotal >= 1) Then
                gbytMcuFlash(RegisterBase + &HAA) = giChannelNumTotal - 1
            Else
                gbytMcuFlash(RegisterBase + &HAA) = 0
            End If

        End If

        SelectComboIndex(frmDmrWirelessCopy.cboDmrWirelessCopy_2, gbytMcuFlash(RegisterBase + &HAA))

        ' Uses the same rules as the first pair of combos, applied to bytes &HAB and &HAC.
        frmDmrWirelessCopy.cboDmrWirelessCopy_3.Items.Clear() 'Channel Select A
        For i As Int32 = 1 To giChannelNumTotal
            frmDmrWirelessCopy.cboDmrWirelessCopy_3.Items.Add(CStr(i))
        Next

        If (gbytMcuFlash(RegisterBase + &HAB) >= frmDmrWirelessCopy.cboDmrWirelessCopy_3.Items.Count) Then
            gbytMcuFlash(RegisterBase + &HAB) = 0
        End If

        SelectComboIndex(frmDmrWirelessCopy.cboDmrWirelessCopy_3, gbytMcuFlash(RegisterBase + &HAB))

        frmDmrWirelessCopy.cboDmrWirelessCopy_4.Items.Clear() ' wireless channel A
        For i As Int32 = 1 To giChannelNumTotal
            frmDmrWirelessCopy.cboDmrWirelessCopy_4.Items.Add(CStr(i))
        Next

        If (gbytMcuFlash(RegisterBase + &HAC) >= frmDmrWirelessCopy.cboDmrWirelessCopy_4.Items.Count) Then
            If (giChannelNumTotal >= 16) Then
                gbytMcuFlash(RegisterBase + &HAC) = 15
            ElseIf (giChannelNumTotal >= 1) Then
                gbytMcuFlash(RegisterBase + &HAC) = giChannelNumTotal - 1
            Else
                gbytMcuFlash(RegisterBase + &HAC) = 0
            End If

        End If

        SelectComboIndex(frmDmrWirelessCopy.cboDmrWirelessCopy_4, gbytMcuFlash(RegisterBase + &HAC))

        frmDmrWirelessCopy.cboDmrWirelessCopy_5.Items.Clear()   'Tx Freq
        ' Item i matches the stored byte 20 + 16*i, which gives 20, 36, 52 and 68 in list order.
        frmDmrWirelessCopy.cboDmrWirelessCopy_5.Items.Add("140.35000MHz")
        frmDmrWirelessCopy.cboDmrWirelessCopy_5.Items.Add("240.35000MHz")
        frmDmrWirelessCopy.cboDmrWirelessCopy_5.Items.Add("340.35000MHz")
        frmDmrWirelessCopy.cboDmrWirelessCopy_5.Items.Add("440.35000MHz")

        If (gbytMcuFlash(RegisterBase + &HB6) = 20) Then
            frmDmrWirelessCopy.cboDmrWirelessCopy_5.SelectedIndex = 0
        ElseIf (gbytMcuFlash(RegisterBase + &HB6) = 36) Then
            frmDmrWirelessCopy.cboDmrWirelessCopy_5.SelectedIndex = 1
        ElseIf (gbytMcuFlash(RegisterBase + &HB6) = 52) Then
            frmDmrWirelessCopy.cboDmrWirelessCopy_5.SelectedIndex = 2
        Else
            frmDmrWirelessCopy.cboDmrWirelessCopy_5.SelectedIndex = 3
            gbytMcuFlash(RegisterBase + &HB6) = 68
        End If

        ' Clears bits 5-7 in the image itself; each of bits 0-4 drives one check box. For example,
        ' &HE3 becomes &H03, which checks _0 and _1.
        gbytMcuFlash(RegisterBase + &HA8) = gbytMcuFlash(RegisterBase + &HA8) And &H1F
        If ((gbytMcuFlash(RegisterBase + &HA8) And &H1) <> 0) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_0.Checked = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_0.Checked = False
        End If

        If ((gbytMcuFlash(RegisterBase + &HA8) And &H2) <> 0) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_1.Checked = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_1.Checked = False
        End If

        If ((gbytMcuFlash(RegisterBase + &HA8) And &H4) <> 0) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_2.Checked = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_2.Checked = False
        End If

        'VFO
        If ((gbytMcuFlash(RegisterBase + &HA8) And &H8) <> 0) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_4.Checked = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_4.Checked = False
        End If

        'SMS AB
        If ((gbytMcuFlash(RegisterBase + &HA8) And &H10) <> 0) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_5.Checked = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_5.Checked = False
        End If

        ' When no bit is set, only the box _0 is checked; the byte in the image keeps the value 0.
        If (frmDmrWirelessCopy.chkDmrWirelessCopy_0.Checked = False And frmDmrWirelessCopy.chkDmrWirelessCopy_1.Checked = False And frmDmrWirelessCopy.chkDmrWirelessCopy_2.Checked = False And frmDmrWirelessCopy.chkDmrWirelessCopy_4.Checked = False And frmDmrWirelessCopy.chkDmrWirelessCopy_5.Checked = False) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_0.Checked = True
        End If

        ' Capping the high byte at 15 limits the shown value to (15 << 8) + 255 = 4095.
        If (gbytMcuFlash(RegisterBase + &HA7) > 15) Then
            gbytMcuFlash(RegisterBase + &HA7) = 15
        End If

        ' The CInt is needed because a shift on a Byte only uses the low three bits of the count,
        ' so << 8 would not move it. For example, high byte 2 and low byte &H10 give 528.
        frmDmrWirelessCopy.txtDmrWirelessCopy_0.Text = CStr(((CInt(gbytMcuFlash(RegisterBase + &HA7)) << 8) + gbytMcuFlash(RegisterBase + &HA6)))

        ' Only the value 1 counts as on; any other value is stored as 0, and the group box is
        ' disabled with it.
        If (gbytMcuFlash(RegisterBase + &HAD) = 1) Then
            frmDmrWirelessCopy.chkDmrWirelessCopy_3.Checked = True
            frmDmrWirelessCopy.grbDmrWirelessCopy_0.Enabled = True
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_3.Checked = False
            frmDmrWirelessCopy.grbDmrWirelessCopy_0.Enabled = False
            gbytMcuFlash(RegisterBase + &HAD) = 0
        End If

        ProgramOptMask_Dec()

        'Re-enable updating the combo boxes again
        For Each ControlGroup As Control In frmDmrWirelessCopy.Controls
            If TypeOf ControlGroup Is ComboBox Then
                CType(ControlGroup, ComboBox).EndUpdate()
            End If
            If ControlGroup.HasChildren = True Then
                For Each Control As Control In ControlGroup.Controls
                    If TypeOf Control Is ComboBox Then
                        CType(Control, ComboBox).EndUpdate()
                    End If
                Next
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Returns False and leaves the selection as it was when the box is Nothing or the index is
    ''' outside 0..Count-1; with an empty list, every index is rejected.
    ''' </summary>
    Friend Function SelectComboIndex( _
                ByVal cbo As ComboBox, _
                ByVal iIdx As Int32 _
                ) As Boolean

        If (cbo Is Nothing) Then Return False
        If (iIdx < 0) OrElse (iIdx > cbo.Items.Count - 1) Then Return False

        cbo.SelectedIndex = iIdx
        Return True
    End Function

    ''' <summary>
    ''' Captions come from mstrSoftFace by index. Controls are only ever set to hidden here, never
    ''' back to visible, so a later call cannot show them again.
    ''' </summary>
    Public Function ApplyCaptions() As Boolean
        frmDmrWirelessCopy.Text = mstrSoftFace(2570)

        frmDmrWirelessCopy.chkDmrWirelessCopy_3.Text = mstrSoftFace(2577)
        frmDmrWirelessCopy.chkDmrWirelessCopy_4.Text = mstrSoftFace(2578)
        frmDmrWirelessCopy.chkDmrWirelessCopy_5.Text = mstrSoftFace(2579)
        frmDmrWirelessCopy.lblDmrWirelessCopy_0.Text = mstrSoftFace(2571)
        frmDmrWirelessCopy.chkDmrWirelessCopy_0.Text = mstrSoftFace(2575)
        frmDmrWirelessCopy.lblDmrWirelessCopy_5.Text = mstrSoftFace(2580)

        ' With more than one channel group, the second combo pair and check box _2 stay visible,
        ' and the number box is hidden.
        If giChannelGrpCnt > 1 Then
            frmDmrWirelessCopy.lblDmrWirelessCopy_0.Visible = False
            frmDmrWirelessCopy.txtDmrWirelessCopy_0.Visible = False
            frmDmrWirelessCopy.lblDmrWirelessCopy_1.Text = mstrSoftFace(2573)
            frmDmrWirelessCopy.lblDmrWirelessCopy_2.Text = mstrSoftFace(2574)
            frmDmrWirelessCopy.lblDmrWirelessCopy_3.Text = mstrSoftFace(2573)
            frmDmrWirelessCopy.lblDmrWirelessCopy_4.Text = mstrSoftFace(2574)
            ' The same caption is reused, with the suffix A or B to tell the two groups apart.
            frmDmrWirelessCopy.chkDmrWirelessCopy_1.Text = mstrSoftFace(2576) + "A"
            frmDmrWirelessCopy.chkDmrWirelessCopy_2.Text = mstrSoftFace(2576) + "B"
            frmDmrWirelessCopy.grbDmrWirelessCopy_0.Height = 198
        Else
            frmDmrWirelessCopy.chkDmrWirelessCopy_2.Visible = False
            frmDmrWirelessCopy.lblDmrWirelessCopy_3.Visible = False
            frmDmrWirelessCopy.lblDmrWirelessCopy_4.Visible = False
            frmDmrWirelessCopy.cboDmrWirelessCopy_3.Visible = False
            frmDmrWirelessCopy.cboDmrWirelessCopy_4.Visible = False
            frmDmrWirelessCopy.lblDmrWirelessCopy_1.Text = mstrSoftFace(2573)
            frmDmrWirelessCopy.lblDmrWirelessCopy_2.Text = mstrSoftFace(2574)
            frmDmrWirelessCopy.chkDmrWirelessCopy_1.Text = mstrSoftFace(2576)
            frmDmrWirelessCopy.grbDmrWirelessCopy_0.Height = 160
        End If
        Return True
    End Function

    Friend Sub RefreshFromMirror()
        ' Any error raised in PopulateControls jumps to RefreshFailure and is reported through
        ' ShowErr.
        On Error GoTo RefreshFailure

        ' Returns without a message when ModeGate.ExtFuncEnabled is False or the form has not been
        ' set up yet.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        If IsLoaded = False Then Exit Sub

        PopulateControls()
        Exit Sub

RefreshFailure:
        ShowErr("modDmrWirelessCopy->DmrWirelessCopy_RefreshFromMirror  261001_091404")
    End Sub

End Module
