' Shows a block of system-setting bytes held in gbytMcuFlash, starting at ConfigBase, on the combo
' boxes and check boxes of frmDmrSmCfg. InitializeDmrSmCfg first runs PopulateControls, which sets
' the captions, lays out the controls and fills the lists. It then runs FetchDmrSmCfgConfig, which
' picks list entries and ticks boxes from the bytes, and writes a default back into any byte whose
' value does not fit its list. DmrSmIsLoaded is set only after that succeeds, and OnFormActivated
' and RefreshFromMirror re-run the fetch only when it is set. The fetch relies on the lists
' PopulateControls built, so both must agree on list sizes and on the conditions that choose list
' contents. Option Compare Text makes every string equality test in the module case-insensitive,
' including the "True", "LYCG003" and "Error" checks and the six-character item match.
Option Compare Text

Module DmrSmCfgModule
#Region "DMR系统设置模块,modDmrSmCfg.vb"


    'address of DMR系统设置
    Friend ConfigBase As Integer = &H84000   '540672
    Friend ConfigLimit As Integer = &H84FFF  '544767

    ''' <summary>
    ''' Becomes True only at the end of a successful InitializeDmrSmCfg, and nothing in the module
    ''' clears it. OnFormActivated and RefreshFromMirror check it so that they never fetch into
    ''' lists that have not been filled yet.
    ''' </summary>
    Private DmrSmIsLoaded As Boolean = False
    ''' <summary>
    ''' Zero means the layout scale has not been measured yet. PopulateControls measures it on its
    ''' first run and keeps it for later runs, because its layout loop may move cboDmrSmCfg_0, the
    ''' control the scale is measured from.
    ''' </summary>
    Friend _scaleFactor As Double = 0
    ''' <summary>
    ''' Builds the form and then loads the mirror into it, returning True on success. On any error
    ''' it returns False after ShowErr and leaves DmrSmIsLoaded False, so the refresh entry points
    ''' stay inert.
    ''' </summary>
    Function InitializeDmrSmCfg() As Boolean
        On Error GoTo err1

        ' The Inc call here is matched by a Dec call on both the success path and the error path,
        ' so the count is back at its starting level whichever way the function leaves.
        ProgramOptMask_Inc()
        '设备开机或打开设置系统时，初始化各窗体位置和标签
        '调整窗体，参数
        PopulateControls()
        ' The order is required. FetchDmrSmCfgConfig checks each byte against Items.Count and then
        ' sets SelectedIndex, so the lists must already hold their final items, or valid bytes
        ' would be treated as out of range and overwritten.
        FetchDmrSmCfgConfig()
        DmrSmIsLoaded = True
        ProgramOptMask_Dec()
        Return True

' Because of On Error GoTo, an exception thrown inside PopulateControls or FetchDmrSmCfgConfig
' also lands here, since neither call is wrapped separately.
err1:
        ProgramOptMask_Dec()
        ShowErr("modDmrSmCfg->DmrSmCfgInitOp  261001_091342")
        Return False
    End Function

    ''' <summary>
    ''' Copies the mirror bytes onto the controls. Each list byte is checked against the list's
    ''' current item count, and a byte that is too large is replaced by a default and written back
    ''' before it is selected, so the mirror and the screen agree afterwards. Most check boxes are
    ''' only read from the mirror. It returns False after ShowErr if any step throws, and the steps
    ''' after the failing one are then not applied.
    ''' </summary>
    Function FetchDmrSmCfgConfig() As Boolean
        On Error GoTo err1
        Dim i As Integer, temp As String
        Dim scanNo As Integer
        Dim tempSpv As Integer
        Dim tempSet As Integer
        Dim tempGains As Integer
        'reflect parameters to screen
        ProgramOptMask_Inc()

        ' Layout is suspended for the many selection changes below and resumed on both exits.
        frmDmrSmCfg.SuspendLayout()

        ' The pattern used for most lists: a byte at or past Items.Count gets a fixed default
        ' index and is stored back. For example, cboDmrSmCfg_0 always has six items in either
        ' product branch of PopulateControls, so a stored 7 becomes 4. The fallback must lie
        ' inside the list PopulateControls builds.
        If (gbytMcuFlash(ConfigBase + 23) >= frmDmrSmCfg.cboDmrSmCfg_0.Items.Count) Then
            gbytMcuFlash(ConfigBase + 23) = 4
        End If
        frmDmrSmCfg.cboDmrSmCfg_0.SelectedIndex = gbytMcuFlash(ConfigBase + 23)
        ' cboDmrSmCfg_2 has 251 items: one text entry and then 2, 4, up to 500. The fallback 15
        ' therefore shows "30", and in general an index k of at least 1 shows 2k.
        If (gbytMcuFlash(ConfigBase + 26) >= frmDmrSmCfg.cboDmrSmCfg_2.Items.Count) Then
            gbytMcuFlash(ConfigBase + 26) = 15
        End If
        frmDmrSmCfg.cboDmrSmCfg_2.SelectedIndex = gbytMcuFlash(ConfigBase + 26)

        ' The length of this list depends on RegionIndex, so the fallback depends on the list as
        ' well. It is 4 when the list has more than four items and 0 otherwise, which keeps the
        ' default inside the list. With the seven built-in entries, a stored 9 becomes 4.
        If (gbytMcuFlash(ConfigBase + 8) >= frmDmrSmCfg.cboDmrSmCfg_11.Items.Count) Then
            If (frmDmrSmCfg.cboDmrSmCfg_11.Items.Count > 4) Then
                gbytMcuFlash(ConfigBase + 8) = 4
            Else
                gbytMcuFlash(ConfigBase + 8) = 0
            End If
        End If
        frmDmrSmCfg.cboDmrSmCfg_11.SelectedIndex = gbytMcuFlash(ConfigBase + 8)

        ' cboDmrSmCfg_12 holds 19 entries: one text entry and then 15 to 270 in steps of 15. The
        ' fallback index 4 is the 60 entry.
        If (gbytMcuFlash(ConfigBase + 25) >= frmDmrSmCfg.cboDmrSmCfg_12.Items.Count) Then
            gbytMcuFlash(ConfigBase + 25) = 4
        End If
        frmDmrSmCfg.cboDmrSmCfg_12.SelectedIndex = gbytMcuFlash(ConfigBase + 25)

        If (gbytMcuFlash(ConfigBase + 34) >= frmDmrSmCfg.cboDmrSmCfg_13.Items.Count) Then
            gbytMcuFlash(ConfigBase + 34) = 9
        End If
        frmDmrSmCfg.cboDmrSmCfg_13.SelectedIndex = gbytMcuFlash(ConfigBase + 34)

        If (gbytMcuFlash(ConfigBase + 3) >= frmDmrSmCfg.cboDmrSmCfg_4.Items.Count) Then
            gbytMcuFlash(ConfigBase + 3) = 5
        End If
        frmDmrSmCfg.cboDmrSmCfg_4.SelectedIndex = gbytMcuFlash(ConfigBase + 3)

        ' Bytes 19 and 20 form a big-endian 16-bit word, which is scaled by 18466/65536 and
        ' rounded when assigned to the Integer. Worked example: bytes 47 and 35 give 12067, and
        ' 12067 * 18466 / 65536 is about 3400.1, so 3400 is shown. SetScrambleFrequency performs
        ' the inverse conversion.
        tempSpv = ((CLng(gbytMcuFlash(ConfigBase + 19)) * 256 + gbytMcuFlash(ConfigBase + 20)) * 18466) / 65536

        ' The accepted range matches the one in SetScrambleFrequency. Anything outside 300 to
        ' 4000, including a zero word, shows 3400, but the bytes themselves are not rewritten
        ' here.
        If (tempSpv < 300 Or tempSpv > 4000) Then
            tempSpv = 3400
        End If
        ' Only Text is set because the value need not be one of the eight preset entries (2700 to
        ' 3400). Any value from 300 to 4000 can appear in the editable text.
        frmDmrSmCfg.cboDmrSmCfg_5.Text = tempSpv

        If (gbytMcuFlash(ConfigBase + 35) >= frmDmrSmCfg.cboDmrSmCfg_14.Items.Count) Then
            gbytMcuFlash(ConfigBase + 35) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_14.SelectedIndex = gbytMcuFlash(ConfigBase + 35)

        If (gbytMcuFlash(ConfigBase + 24) >= frmDmrSmCfg.cboDmrSmCfg_15.Items.Count) Then
            gbytMcuFlash(ConfigBase + 24) = 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_15.SelectedIndex = gbytMcuFlash(ConfigBase + 24)

        ' The length of this list depends on the VoxLevelPara setting, so the fallback is the
        ' middle index, found by integer division. With ten items a bad byte becomes 5, and with
        ' seven items it becomes 3.
        If (gbytMcuFlash(ConfigBase + 6) >= frmDmrSmCfg.cboDmrSmCfg_16.Items.Count) Then
            gbytMcuFlash(ConfigBase + 6) = (frmDmrSmCfg.cboDmrSmCfg_16.Items.Count \ 2)
        End If
        frmDmrSmCfg.cboDmrSmCfg_16.SelectedIndex = gbytMcuFlash(ConfigBase + 6)

        ' With gstrNoShowWorkMode_VfoMode "True" the list has two items and the stored byte is offset by one. A
        ' stored 1 selects index 0; anything else selects index 1 and is normalized to 2. In the
        ' other mode the byte is the index itself.
        If (gstrNoShowWorkMode_VfoMode = "True") Then
            If (gbytMcuFlash(ConfigBase + 9) = 1) Then
                frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = 0
            Else
                frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = 1
                gbytMcuFlash(ConfigBase + 9) = 2
            End If

        Else
            If (gbytMcuFlash(ConfigBase + 9) >= frmDmrSmCfg.cboDmrSmCfg_17.Items.Count) Then
                gbytMcuFlash(ConfigBase + 9) = 1
            End If
            frmDmrSmCfg.cboDmrSmCfg_17.SelectedIndex = gbytMcuFlash(ConfigBase + 9)
        End If

        ' Byte 10 and cboDmrSmCfg_18 follow the same two-mode mapping as byte 9 and cboDmrSmCfg_17
        ' above. The list contents for each mode are chosen by the same gstrNoShowWorkMode_VfoMode
        ' test in PopulateControls.
        If (gstrNoShowWorkMode_VfoMode = "True") Then
            If (gbytMcuFlash(ConfigBase + 10) = 1) Then
                frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = 0
            Else
                frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = 1
                gbytMcuFlash(ConfigBase + 10) = 2
            End If
        Else
            If (gbytMcuFlash(ConfigBase + 10) >= frmDmrSmCfg.cboDmrSmCfg_18.Items.Count) Then
                gbytMcuFlash(ConfigBase + 10) = 1
            End If
            frmDmrSmCfg.cboDmrSmCfg_18.SelectedIndex = gbytMcuFlash(ConfigBase + 10)
        End If

        If (gbytMcuFlash(ConfigBase + 31) >= frmDmrSmCfg.cboDmrSmCfg_19.Items.Count) Then
            gbytMcuFlash(ConfigBase + 31) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_19.SelectedIndex = gbytMcuFlash(ConfigBase + 31)

        ' The three branches use the same conditions on CurrentChannelIndex and
        ' giAnSortList_ExtCnt that PopulateControls uses to choose the contents of cboDmrSmCfg_3
        ' and cboDmrSmCfg_53. A change to one side needs the same change on the other.
        If (CurrentChannelIndex > 0 AndAlso giAnSortList_ExtCnt > 0) Then
            ' The key is "AF" followed by bytes 169 and 170 passed through HexFormat. An
            ' item matches when its last six characters equal the key, and items of six characters
            ' or fewer are skipped. If nothing matches, cboDmrSmCfg_53 keeps its previous
            ' selection.
            temp = "AF" + HexFormat(gbytMcuFlash(ConfigBase + 169)) + HexFormat(gbytMcuFlash(ConfigBase + 170))

            ' i tracks the item position alongside For Each, because the loop has no index of its
            ' own. The first match wins.
            i = 0
            For Each temp1 As Object In frmDmrSmCfg.cboDmrSmCfg_53.Items
                If (Len(temp1.ToString) > 6) Then
                    If (Mid(temp1.ToString, Len(temp1.ToString) + 1 - 6, 6) = temp) Then
                        frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = i
                        Exit For
                    End If
                End If
                i += 1
            Next

            ' When the byte does not fit, it is clamped to the last item, or to 0 when the list is
            ' empty, rather than to a fixed default. This is because the list length here comes
            ' from CurrentChannelIndex.
            If (gbytMcuFlash(ConfigBase + 4) >= frmDmrSmCfg.cboDmrSmCfg_3.Items.Count) Then
                If (frmDmrSmCfg.cboDmrSmCfg_3.Items.Count >= 1) Then
                    gbytMcuFlash(ConfigBase + 4) = frmDmrSmCfg.cboDmrSmCfg_3.Items.Count - 1
                Else
                    gbytMcuFlash(ConfigBase + 4) = 0
                End If
            End If

            frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = gbytMcuFlash(ConfigBase + 4)
        ElseIf (gstrMcuSort = "LYCG003") Then
            Dim tgt As String = "AF" + HexFormat(gbytMcuFlash(ConfigBase + 169)) + HexFormat(gbytMcuFlash(ConfigBase + 170))
            i = 0
            Dim Found As Boolean = False
            For Each temp1 As Object In frmDmrSmCfg.cboDmrSmCfg_53.Items
                If (Len(temp1.ToString) > 6) Then
                    If (Mid(temp1.ToString, Len(temp1.ToString) + 1 - 6, 6) = tgt) Then
                        frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = i
                        Found = True
                        Exit For
                    End If
                End If
                i += 1
            Next
            If (Not Found) Then
                frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = 0
                frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex = 0
            Else
                ' The index comes from HbmAfModel_Get_AnLang for the six-character key, so the two
                ' lists stay in step with each other rather than with a stored byte.
                frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = HbmAfModel_Get_AnLang(tgt)
            End If
            ' These three globals take the on-screen selection after the branch above, so they
            ' reflect the fallback selection when no key matched.
            LanguageCode = frmDmrSmCfg.cboDmrSmCfg_3.Text
            NameFilterMode = frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex
            ProductCode = frmDmrSmCfg.cboDmrSmCfg_53.Text
        Else
            If (gbytMcuFlash(ConfigBase + 4) >= frmDmrSmCfg.cboDmrSmCfg_3.Items.Count) Then
                ' In the default branch a byte that does not fit selects entry 1. Depending on
                ' gbNoDisplayVoiceChs, PopulateControls fills this list with two or three fixed
                ' entries.
                gbytMcuFlash(ConfigBase + 4) = 1
            End If
            frmDmrSmCfg.cboDmrSmCfg_3.SelectedIndex = gbytMcuFlash(ConfigBase + 4)
        End If
        ' These are captured after all three branches, so they hold whatever cboDmrSmCfg_53 shows
        ' at this point. In the first branch, that is its earlier selection when no item matched.
        giAnChNameOp_AnChipSel = frmDmrSmCfg.cboDmrSmCfg_53.SelectedIndex
        gstrAnChNameOp_AnChipTxt = frmDmrSmCfg.cboDmrSmCfg_53.Text

        If (gbytMcuFlash(ConfigBase + 29) >= frmDmrSmCfg.cboDmrSmCfg_6.Items.Count) Then
            gbytMcuFlash(ConfigBase + 29) = 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_6.SelectedIndex = gbytMcuFlash(ConfigBase + 29)

        If (gbytMcuFlash(ConfigBase + 27) >= frmDmrSmCfg.cboDmrSmCfg_9.Items.Count) Then
            gbytMcuFlash(ConfigBase + 27) = 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_9.SelectedIndex = gbytMcuFlash(ConfigBase + 27)

        If (gbytMcuFlash(ConfigBase + 50) >= frmDmrSmCfg.cboDmrSmCfg_20.Items.Count) Then
            gbytMcuFlash(ConfigBase + 50) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_20.SelectedIndex = gbytMcuFlash(ConfigBase + 50)

        If (gbytMcuFlash(ConfigBase + 16) >= frmDmrSmCfg.cboDmrSmCfg_21.Items.Count) Then
            gbytMcuFlash(ConfigBase + 16) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_21.SelectedIndex = gbytMcuFlash(ConfigBase + 16)

        If (gbytMcuFlash(ConfigBase + 106) >= frmDmrSmCfg.cboDmrSmCfg_31.Items.Count) Then
            gbytMcuFlash(ConfigBase + 106) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_31.SelectedIndex = gbytMcuFlash(ConfigBase + 106)

        ' From here the clamp goes to the last item instead of a fixed default. For example, with
        ' the built-in volume range of 0 to 5 there are six items, and a stored 9 becomes 5.
        If (gbytMcuFlash(ConfigBase + 18) >= frmDmrSmCfg.cboDmrSmCfg_32.Items.Count) Then
            gbytMcuFlash(ConfigBase + 18) = frmDmrSmCfg.cboDmrSmCfg_32.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_32.SelectedIndex = gbytMcuFlash(ConfigBase + 18)

        ' cboDmrSmCfg_34 has giRegionChListName_ExtCnt items, or four when that count is zero.
        ' With four items, a stored 6 becomes 3.
        If (gbytMcuFlash(ConfigBase + 149) >= frmDmrSmCfg.cboDmrSmCfg_34.Items.Count) Then
            gbytMcuFlash(ConfigBase + 149) = frmDmrSmCfg.cboDmrSmCfg_34.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_34.SelectedIndex = gbytMcuFlash(ConfigBase + 149)

        If (gbytMcuFlash(ConfigBase + 150) >= frmDmrSmCfg.cboDmrSmCfg_35.Items.Count) Then
            gbytMcuFlash(ConfigBase + 150) = frmDmrSmCfg.cboDmrSmCfg_35.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_35.SelectedIndex = gbytMcuFlash(ConfigBase + 150)

        If (gbytMcuFlash(ConfigBase + 151) >= frmDmrSmCfg.cboDmrSmCfg_36.Items.Count) Then
            gbytMcuFlash(ConfigBase + 151) = frmDmrSmCfg.cboDmrSmCfg_36.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_36.SelectedIndex = gbytMcuFlash(ConfigBase + 151)

        If (gbytMcuFlash(ConfigBase + 152) >= frmDmrSmCfg.cboDmrSmCfg_37.Items.Count) Then
            gbytMcuFlash(ConfigBase + 152) = frmDmrSmCfg.cboDmrSmCfg_37.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_37.SelectedIndex = gbytMcuFlash(ConfigBase + 152)

        If (gbytMcuFlash(ConfigBase + 160) >= frmDmrSmCfg.cboDmrSmCfg_38.Items.Count) Then
            gbytMcuFlash(ConfigBase + 160) = frmDmrSmCfg.cboDmrSmCfg_38.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_38.SelectedIndex = gbytMcuFlash(ConfigBase + 160)

        ' cboDmrSmCfg_39 has three items when gbTxPowerHml is set and two otherwise. A stored 2 is
        ' therefore kept in the first case and clamped to 1 in the second.
        If (gbytMcuFlash(ConfigBase + 7) >= frmDmrSmCfg.cboDmrSmCfg_39.Items.Count) Then
            gbytMcuFlash(ConfigBase + 7) = frmDmrSmCfg.cboDmrSmCfg_39.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_39.SelectedIndex = gbytMcuFlash(ConfigBase + 7)

        If (gbytMcuFlash(ConfigBase + 164) >= frmDmrSmCfg.cboDmrSmCfg_40.Items.Count) Then
            gbytMcuFlash(ConfigBase + 164) = frmDmrSmCfg.cboDmrSmCfg_40.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_40.SelectedIndex = gbytMcuFlash(ConfigBase + 164)

        If (gbytMcuFlash(ConfigBase + 219) >= frmDmrSmCfg.cboDmrSmCfg_51.Items.Count) Then
            gbytMcuFlash(ConfigBase + 219) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_51.SelectedIndex = gbytMcuFlash(ConfigBase + 219)

        If (gbytMcuFlash(ConfigBase + 232) >= frmDmrSmCfg.cboDmrSmCfg_57.Items.Count) Then
            gbytMcuFlash(ConfigBase + 232) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_57.SelectedIndex = gbytMcuFlash(ConfigBase + 232)

        If (gbytMcuFlash(ConfigBase + 231) >= frmDmrSmCfg.cboDmrSmCfg_58.Items.Count) Then
            gbytMcuFlash(ConfigBase + 231) = 3
        End If
        frmDmrSmCfg.cboDmrSmCfg_58.SelectedIndex = gbytMcuFlash(ConfigBase + 231)

        ' Runs before byte 230 is tested below, so the digit mode is read after ApplyNoShowOption
        ' has run. PopulateControls calls it in the same position before it sizes cboDmrSmCfg_59.
        Call DmrFskCfgModule.ApplyNoShowOption()

        If ((gbytMcuFlash(ConfigBase + 230) And &H40) <> 0) Then '四位数
            ' When bit 0x40 of byte 230 is set, bytes 96 and 97 form a little-endian number. For
            ' example, 44 and 3 give 44 + 768 = 812. The list then holds 2048 four-digit entries.
            scanNo = gbytMcuFlash(ConfigBase + 96) + gbytMcuFlash(ConfigBase + 97) * &H100
            If (scanNo >= frmDmrSmCfg.cboDmrSmCfg_59.Items.Count) Then
                scanNo = 0
            End If
        Else
            ' Otherwise bytes 96 to 98 are three decimal digits, hundreds first. For example, 1, 2
            ' and 5 give 125 out of 200 entries. Unlike the other lists, a value that does not fit
            ' is shown as 0 and is not written back.
            scanNo = gbytMcuFlash(ConfigBase + 96) * 100 + gbytMcuFlash(ConfigBase + 97) * 10 + gbytMcuFlash(ConfigBase + 98)
            If (scanNo >= frmDmrSmCfg.cboDmrSmCfg_59.Items.Count) Then
                scanNo = 0
            End If
        End If
        frmDmrSmCfg.cboDmrSmCfg_59.SelectedIndex = scanNo

        If (gbytMcuFlash(ConfigBase + 90) >= frmDmrSmCfg.cboDmrSmCfg_60.Items.Count) Then
            gbytMcuFlash(ConfigBase + 90) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_60.SelectedIndex = gbytMcuFlash(ConfigBase + 90)

        If (gbytMcuFlash(ConfigBase + 235) >= frmDmrSmCfg.cboDmrSmCfg_61.Items.Count) Then
            gbytMcuFlash(ConfigBase + 235) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_61.SelectedIndex = gbytMcuFlash(ConfigBase + 235)

        If (gbytMcuFlash(ConfigBase + 236) >= frmDmrSmCfg.cboDmrSmCfg_62.Items.Count) Then
            gbytMcuFlash(ConfigBase + 236) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_62.SelectedIndex = gbytMcuFlash(ConfigBase + 236)

        ' Byte 76 drives both this two-entry list and chkDmrSmCfg_39 further down. Any value of 2
        ' or more is cleared to 0 here first, so the box is ticked only when the byte is 1.
        If (gbytMcuFlash(ConfigBase + 76) >= frmDmrSmCfg.cboDmrSmCfg_63.Items.Count) Then
            gbytMcuFlash(ConfigBase + 76) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_63.SelectedIndex = gbytMcuFlash(ConfigBase + 76)

        ' Bits 0x40 and 0x80 of byte 240 each choose entry 1 or 0 in a two-entry list. The other
        ' bits of byte 240 drive check boxes further down.
        If ((gbytMcuFlash(ConfigBase + 240) And &H40) <> 0) Then
            frmDmrSmCfg.cboDmrSmCfg_64.SelectedIndex = 1
        Else
            frmDmrSmCfg.cboDmrSmCfg_64.SelectedIndex = 0
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H80) <> 0) Then
            frmDmrSmCfg.cboDmrSmCfg_65.SelectedIndex = 1
        Else
            frmDmrSmCfg.cboDmrSmCfg_65.SelectedIndex = 0
        End If

        ' These lists are sized by giChannelNumTotal and can be empty. The count check
        ' keeps SelectedIndex from being set on an empty list.
        If (frmDmrSmCfg.cboDmrSmCfg_66.Items.Count > 0) Then
            If (gbytMcuFlash(ConfigBase + 11) >= frmDmrSmCfg.cboDmrSmCfg_66.Items.Count) Then
                gbytMcuFlash(ConfigBase + 11) = 0
            End If
            frmDmrSmCfg.cboDmrSmCfg_66.SelectedIndex = gbytMcuFlash(ConfigBase + 11)
        End If

        If (frmDmrSmCfg.cboDmrSmCfg_67.Items.Count > 0) Then
            If (gbytMcuFlash(ConfigBase + 12) >= frmDmrSmCfg.cboDmrSmCfg_67.Items.Count) Then
                gbytMcuFlash(ConfigBase + 12) = 0
            End If
            frmDmrSmCfg.cboDmrSmCfg_67.SelectedIndex = gbytMcuFlash(ConfigBase + 12)
        End If

        Dim dCpy As Integer
        ' Only the low two bits of byte 249 hold this setting, and the list has three entries. A
        ' value of 3 is reset to 0, and the upper six bits are kept. For example, 0xA7 has low
        ' bits 3, so it becomes 0xA4 and entry 0 is selected.
        dCpy = gbytMcuFlash(ConfigBase + 249) And 3
        If (dCpy >= frmDmrSmCfg.cboDmrSmCfg_68.Items.Count) Then
            dCpy = 0
        End If
        gbytMcuFlash(ConfigBase + 249) = gbytMcuFlash(ConfigBase + 249) And &HFC
        gbytMcuFlash(ConfigBase + 249) = gbytMcuFlash(ConfigBase + 249) Or dCpy
        frmDmrSmCfg.cboDmrSmCfg_68.SelectedIndex = dCpy

        If (gbytMcuFlash(ConfigBase + 147) >= frmDmrSmCfg.cboDmrSmCfg_69.Items.Count) Then
            gbytMcuFlash(ConfigBase + 147) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_69.SelectedIndex = gbytMcuFlash(ConfigBase + 147)

        ' cboDmrSmCfg_41 lists 1 to 256, so index k shows k + 1. cboDmrSmCfg_42 below lists 0 to
        ' 63, so there the index is the value shown.
        If (gbytMcuFlash(ConfigBase + 165) >= frmDmrSmCfg.cboDmrSmCfg_41.Items.Count) Then
            gbytMcuFlash(ConfigBase + 165) = frmDmrSmCfg.cboDmrSmCfg_41.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_41.SelectedIndex = gbytMcuFlash(ConfigBase + 165)

        If (gbytMcuFlash(ConfigBase + 190) >= frmDmrSmCfg.cboDmrSmCfg_42.Items.Count) Then
            gbytMcuFlash(ConfigBase + 190) = frmDmrSmCfg.cboDmrSmCfg_42.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_42.SelectedIndex = gbytMcuFlash(ConfigBase + 190)

        If (gbytMcuFlash(ConfigBase + 183) >= frmDmrSmCfg.cboDmrSmCfg_43.Items.Count) Then
            gbytMcuFlash(ConfigBase + 183) = frmDmrSmCfg.cboDmrSmCfg_43.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_43.SelectedIndex = gbytMcuFlash(ConfigBase + 183)

        If (gbytMcuFlash(ConfigBase + 185) >= frmDmrSmCfg.cboDmrSmCfg_44.Items.Count) Then
            gbytMcuFlash(ConfigBase + 185) = frmDmrSmCfg.cboDmrSmCfg_44.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_44.SelectedIndex = gbytMcuFlash(ConfigBase + 185)

        If (gbytMcuFlash(ConfigBase + 186) >= frmDmrSmCfg.cboDmrSmCfg_45.Items.Count) Then
            gbytMcuFlash(ConfigBase + 186) = frmDmrSmCfg.cboDmrSmCfg_45.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_45.SelectedIndex = gbytMcuFlash(ConfigBase + 186)

        If (gbytMcuFlash(ConfigBase + 187) >= frmDmrSmCfg.cboDmrSmCfg_46.Items.Count) Then
            gbytMcuFlash(ConfigBase + 187) = frmDmrSmCfg.cboDmrSmCfg_46.Items.Count - 1
        End If
        frmDmrSmCfg.cboDmrSmCfg_46.SelectedIndex = gbytMcuFlash(ConfigBase + 187)

        If (gbytMcuFlash(ConfigBase + 175) >= frmDmrSmCfg.cboDmrSmCfg_47.Items.Count) Then
            gbytMcuFlash(ConfigBase + 175) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_47.SelectedIndex = gbytMcuFlash(ConfigBase + 175)

        ' cboDmrSmCfg_48 has GridColumnCount + 1 entries, so it is guarded against an empty list
        ' in the same way as cboDmrSmCfg_3.
        If (gbytMcuFlash(ConfigBase + 191) >= frmDmrSmCfg.cboDmrSmCfg_48.Items.Count) Then
            If (frmDmrSmCfg.cboDmrSmCfg_48.Items.Count >= 1) Then
                gbytMcuFlash(ConfigBase + 191) = frmDmrSmCfg.cboDmrSmCfg_48.Items.Count - 1
            Else
                gbytMcuFlash(ConfigBase + 191) = 0
            End If
        End If

        frmDmrSmCfg.cboDmrSmCfg_48.SelectedIndex = gbytMcuFlash(ConfigBase + 191)

        ' Byte 35 also drives cboDmrSmCfg_14 above, so a value past this list is shown as 0
        ' and left as it is.
        If (gbytMcuFlash(ConfigBase + 35) >= frmDmrSmCfg.cboDmrSmCfg_54.Items.Count) Then
            frmDmrSmCfg.cboDmrSmCfg_54.SelectedIndex = 0
        Else
            frmDmrSmCfg.cboDmrSmCfg_54.SelectedIndex = gbytMcuFlash(ConfigBase + 35)
        End If

        ' The gain lists begin at the configured minimum, so the stored byte is an offset from
        ' that minimum and not the gain itself. For example, with SpkGainMin set to 5, a byte of 0
        ' shows "5".
        If (gbytMcuFlash(ConfigBase + 225) >= frmDmrSmCfg.cboDmrSmCfg_55.Items.Count) Then
            gbytMcuFlash(ConfigBase + 225) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_55.SelectedIndex = gbytMcuFlash(ConfigBase + 225)

        If (gbytMcuFlash(ConfigBase + 226) >= frmDmrSmCfg.cboDmrSmCfg_56.Items.Count) Then
            gbytMcuFlash(ConfigBase + 226) = 0
        End If
        frmDmrSmCfg.cboDmrSmCfg_56.SelectedIndex = gbytMcuFlash(ConfigBase + 226)

        ' Five bytes at giADDR_FIR_RENT_TIME hold this setting. Byte 4 is always cleared. Bytes 1
        ' to 3 hold a little-endian count, and byte 0 is written as 0x5A when the count is kept
        ' and as 0 when it is reset.
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 4) = 0
        ' The count is reset if byte 2 is above 120, if byte 3 is nonzero, or if bytes 1 and 2 are
        ' both zero. Only the remaining cases are decoded below.
        If (gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) > 120) Or (gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) > 0) Or ((gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0) And (gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0)) Then
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
            frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = 0
            frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = 0
        Else
            ' The count is split into a whole quotient of 72 and the remainder divided by 3, which
            ' gives a second index from 0 to 23. Worked example: a count of 150 gives 150 \ 72 = 2
            ' and (150 - 144) \ 3 = 2.
            tempSpv = (gbytMcuFlash(giADDR_FIR_RENT_TIME + 1)) + (gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) * &H100) + (gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) * &H10000)
            tempSet = tempSpv \ 72
            tempGains = (tempSpv - (tempSet * 72)) \ 3
            ' A quotient past the end of cboDmrSmCfg_52 resets all four count bytes, the same as
            ' an invalid count, instead of clamping.
            If (tempSet >= frmDmrSmCfg.cboDmrSmCfg_52.Items.Count) Then
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = 0
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
                frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = 0
                frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = 0
            Else
                gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = &H5A
                frmDmrSmCfg.cboDmrSmCfg_52.SelectedIndex = tempSet
                frmDmrSmCfg.cboSmConfig_Rent_0.SelectedIndex = tempGains
            End If
        End If


        ' Bytes 199 and 200 form a big-endian word. Zero or anything above 49999 is replaced by
        ' 21888 and written back as 85 and 128, because 85 * 256 + 128 = 21888.
        tempSpv = gbytMcuFlash(ConfigBase + 199) * &H100 + gbytMcuFlash(ConfigBase + 200)
        If (tempSpv = 0 Or tempSpv > 49999) Then
            tempSpv = 21888
            gbytMcuFlash(ConfigBase + 199) = (tempSpv \ &H100) And &HFF
            gbytMcuFlash(ConfigBase + 200) = (tempSpv Mod &H100) And &HFF
        End If
        frmDmrSmCfg.cboDmrSmCfg_49.Text = tempSpv
        ' From here each check box is only read from the mirror and never written back, except for
        ' byte 201. A whole byte counts as ticked when it is nonzero, and packed bytes are tested
        ' one bit at a time.
        If (gbytMcuFlash(ConfigBase + 21) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_20.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_20.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 14) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_21.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_21.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 13) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_22.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_22.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 1) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_23.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_23.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 30) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_18.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_18.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 15) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_24.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_24.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 32) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_25.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_25.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 0) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_26.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_26.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 110) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_27.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_27.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 111) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_29.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_29.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 22) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_30.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_30.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 2) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_31.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_31.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 148) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_32.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_32.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 153) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_33.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_33.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 155) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_34.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_34.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 5) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_35.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_35.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 161) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_36.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_36.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 163) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_37.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_37.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 179) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_38.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_38.Checked = False
        End If
        ' Byte 201 is ticked only when it is exactly 1, and any other nonzero value is normalized
        ' to 0 in the mirror. It is the only check box byte repaired here.
        If (gbytMcuFlash(ConfigBase + 201) = 1) Then
            frmDmrSmCfg.chkDmrSmCfg_47.Checked = True
        Else
            gbytMcuFlash(ConfigBase + 201) = 0
            frmDmrSmCfg.chkDmrSmCfg_47.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 76) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_39.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_39.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 77) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_40.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_40.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 51) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_41.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_41.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 158) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_42.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_42.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 192) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_43.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_43.Checked = False
        End If
        If (gbytMcuFlash(ConfigBase + 193) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_44.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_44.Checked = False
        End If
        ' Byte 198 packs eight flags. Bits 0x01 to 0x80 map in order to boxes 45, 46, 48, 49, 50,
        ' 51, 52 and 53.
        If ((gbytMcuFlash(ConfigBase + 198) And &H1) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_45.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_45.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H2) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_46.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_46.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H4) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_48.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_48.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H8) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_49.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_49.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H10) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_50.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_50.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H20) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_51.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_51.Checked = False
        End If
        ' For this product chkDmrSmCfg_52 is not set from bit 0x40, so the box keeps whatever
        ' state it already had.
        If (gstrMcuSort <> "LYCG003") Then
            If ((gbytMcuFlash(ConfigBase + 198) And &H40) <> 0) Then
                frmDmrSmCfg.chkDmrSmCfg_52.Checked = True
            Else
                frmDmrSmCfg.chkDmrSmCfg_52.Checked = False
            End If
        End If
        If ((gbytMcuFlash(ConfigBase + 198) And &H80) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_53.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_53.Checked = False
        End If
        ' Byte 230 carries further flags: 0x02 and 0x04 tick boxes 54 and 55, 0x80 ticks box 59,
        ' and 0x40 chooses the digit mode of cboDmrSmCfg_59.
        If ((gbytMcuFlash(ConfigBase + 230) And &H2) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_54.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_54.Checked = False
        End If
        If ((gbytMcuFlash(ConfigBase + 230) And &H4) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_55.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_55.Checked = False
        End If
        ' Bits 0x08 and 0x10 are tested together, and the box is ticked only when 0x08 is set and
        ' 0x10 is clear. For example, 0x08 ticks it, while 0x18 and 0x10 do not.
        If ((gbytMcuFlash(ConfigBase + 230) And &H18) = &H8) Then
            frmDmrSmCfg.chkDmrSmCfg_56.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_56.Checked = False
        End If

        ' Byte 238 bits 0x01 to 0x80 map to boxes 57, 58, 60, 61, 62, 63, 64 and 65, skipping 59,
        ' which comes from byte 230.
        If ((gbytMcuFlash(ConfigBase + 238) And &H1) = 1) Then
            frmDmrSmCfg.chkDmrSmCfg_57.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_57.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H2) = 2) Then
            frmDmrSmCfg.chkDmrSmCfg_58.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_58.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 230) And &H80) = &H80) Then
            frmDmrSmCfg.chkDmrSmCfg_59.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_59.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H4) = 4) Then
            frmDmrSmCfg.chkDmrSmCfg_60.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_60.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H8) = 8) Then
            frmDmrSmCfg.chkDmrSmCfg_61.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_61.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H10) = &H10) Then
            frmDmrSmCfg.chkDmrSmCfg_62.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_62.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H20) = &H20) Then
            frmDmrSmCfg.chkDmrSmCfg_63.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_63.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H40) = &H40) Then
            frmDmrSmCfg.chkDmrSmCfg_64.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_64.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 238) And &H80) = &H80) Then
            frmDmrSmCfg.chkDmrSmCfg_65.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_65.Checked = False
        End If

        ' Byte 240 bits map to boxes in this way: 0x01 to 69, 0x02 to 66, 0x04 to 70, 0x08 to 76,
        ' 0x10 to 67 and 0x20 to 68. The box numbers do not follow the bit order.
        If ((gbytMcuFlash(ConfigBase + 240) And &H1) = 1) Then
            frmDmrSmCfg.chkDmrSmCfg_69.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_69.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H2) = 2) Then
            frmDmrSmCfg.chkDmrSmCfg_66.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_66.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H4) = 4) Then
            frmDmrSmCfg.chkDmrSmCfg_70.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_70.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H10) = &H10) Then
            frmDmrSmCfg.chkDmrSmCfg_67.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_67.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H20) = &H20) Then
            frmDmrSmCfg.chkDmrSmCfg_68.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_68.Checked = False
        End If

        ' Byte 242 uses bits 0x80, 0x04, 0x08, 0x10 and 0x20 for boxes 71 to 75. Bits 0x01, 0x02
        ' and 0x40 are not read here.
        If ((gbytMcuFlash(ConfigBase + 242) And &H80) = &H80) Then
            frmDmrSmCfg.chkDmrSmCfg_71.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_71.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 242) And &H4) = 4) Then
            frmDmrSmCfg.chkDmrSmCfg_72.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_72.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 242) And &H8) = 8) Then
            frmDmrSmCfg.chkDmrSmCfg_73.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_73.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 242) And &H10) = &H10) Then
            frmDmrSmCfg.chkDmrSmCfg_74.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_74.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 242) And &H20) = &H20) Then
            frmDmrSmCfg.chkDmrSmCfg_75.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_75.Checked = False
        End If

        If ((gbytMcuFlash(ConfigBase + 240) And &H8) = &H8) Then
            frmDmrSmCfg.chkDmrSmCfg_76.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_76.Checked = False
        End If

        If (gbytMcuFlash(ConfigBase + 28) <> 0) Then
            frmDmrSmCfg.chkDmrSmCfg_9.Checked = True
        Else
            frmDmrSmCfg.chkDmrSmCfg_9.Checked = False
        End If

        ' Layout resumes only after every control has been set, so the form redraws once.
        frmDmrSmCfg.ResumeLayout(True)

        ProgramOptMask_Dec()
        Return True
' The error path also resumes layout and decrements the counter, so an exception partway through
' does not leave the form suspended or the counter raised.
err1:
        frmDmrSmCfg.ResumeLayout(True)
        ProgramOptMask_Dec()
        ShowErr("modDmrSmCfg->DmrSmCfgFetchConfig  261001_091343")
        Return False
    End Function
    ''' <summary>
    ''' Gives the label width used to right-align a caption against its combo box. PreferredSize is
    ''' tried first, and Size.Width is the fallback when that width is not positive or when reading
    ''' it throws.
    ''' </summary>
    Private Function GetTxtWidth(lb As Label) As Integer
        On Error GoTo err1
        ' A missing label gives width 0, so the caller places its caption's left edge 3 pixels
        ' left of the combo box.
        If lb Is Nothing Then Return 0
        Dim nWidth As Integer = lb.PreferredSize.Width
        If nWidth <= 0 Then
            '控件尚未准备好的 fallback
            nWidth = lb.Size.Width
        End If
        Return nWidth
err1:
        Return lb.Size.Width
    End Function
    ''' <summary>
    ''' Sets the captions, positions and list contents of every configurable control, and runs
    ''' before FetchDmrSmCfgConfig. It has no error handler of its own, so an exception goes to the
    ''' caller's handler.
    ''' </summary>
    Public Function PopulateControls() As Boolean
        Dim n As Integer

        frmDmrSmCfg.SuspendLayout()
        ' BeginUpdate holds back redraws while the lists are filled, which matters for lists such
        ' as cboDmrSmCfg_59 with 2048 entries. Only top-level controls and their direct children
        ' are reached, and the EndUpdate loop at the end walks the same two levels so the calls
        ' pair up.
        For Each ControlObj As Control In frmDmrSmCfg.Controls
            If TypeOf ControlObj Is ComboBox Then
                CType(ControlObj, ComboBox).BeginUpdate()
            End If

            If ControlObj.HasChildren Then
                For Each Child As Control In ControlObj.Controls
                    If TypeOf Child Is ComboBox Then
                        CType(Child, ComboBox).BeginUpdate()
                    End If
                Next

            End If
        Next

        ' There are 128 layout slots, and &HFFF marks an empty slot. A used slot holds an index
        ' into LblBoxes and ComboBoxes (tabAtt0) or into CkBoxes (tabAtt1). If neither
        ' gbExtOptHaveCfg nor gbExtChkHaveCfg is set, every slot stays empty and nothing is
        ' placed or made visible here.
        Dim tabAtt0() As Integer = {&HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
                     &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF}
        ' Works like tabAtt0 but indexes CkBoxes. The check box layout loop below reads only its
        ' first 64 slots.
        Dim tabAtt1() As Integer = {&HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, _
             &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF, &HFFF}

        ' LblBoxes and ComboBoxes are parallel arrays. The same id places a label and its combo
        ' box together, so both arrays must keep the same order, 0 to 69.
        Dim LblBoxes() As Label = New Label() {frmDmrSmCfg.lblDmrSmCfg_0, frmDmrSmCfg.lblDmrSmCfg_1, frmDmrSmCfg.lblDmrSmCfg_2 _
            , frmDmrSmCfg.lblDmrSmCfg_3, frmDmrSmCfg.lblDmrSmCfg_4, frmDmrSmCfg.lblDmrSmCfg_5, frmDmrSmCfg.lblDmrSmCfg_6, frmDmrSmCfg.lblDmrSmCfg_7 _
            , frmDmrSmCfg.lblDmrSmCfg_8, frmDmrSmCfg.lblDmrSmCfg_9, frmDmrSmCfg.lblDmrSmCfg_10, frmDmrSmCfg.lblDmrSmCfg_11, frmDmrSmCfg.lblDmrSmCfg_12 _
            , frmDmrSmCfg.lblDmrSmCfg_13, frmDmrSmCfg.lblDmrSmCfg_14, frmDmrSmCfg.lblDmrSmCfg_15, frmDmrSmCfg.lblDmrSmCfg_16, frmDmrSmCfg.lblDmrSmCfg_17 _
            , frmDmrSmCfg.lblDmrSmCfg_18, frmDmrSmCfg.lblDmrSmCfg_19, frmDmrSmCfg.lblDmrSmCfg_20, frmDmrSmCfg.lblDmrSmCfg_21, frmDmrSmCfg.lblDmrSmCfg_22 _
            , frmDmrSmCfg.lblDmrSmCfg_23, frmDmrSmCfg.lblDmrSmCfg_24, frmDmrSmCfg.lblDmrSmCfg_25, frmDmrSmCfg.lblDmrSmCfg_26, frmDmrSmCfg.lblDmrSmCfg_27 _
            , frmDmrSmCfg.lblDmrSmCfg_28, frmDmrSmCfg.lblDmrSmCfg_29, frmDmrSmCfg.lblDmrSmCfg_30, frmDmrSmCfg.lblDmrSmCfg_31, frmDmrSmCfg.lblDmrSmCfg_32 _
            , frmDmrSmCfg.lblDmrSmCfg_33, frmDmrSmCfg.lblDmrSmCfg_34, frmDmrSmCfg.lblDmrSmCfg_35, frmDmrSmCfg.lblDmrSmCfg_36, frmDmrSmCfg.lblDmrSmCfg_37 _
            , frmDmrSmCfg.lblDmrSmCfg_38, frmDmrSmCfg.lblDmrSmCfg_39, frmDmrSmCfg.lblDmrSmCfg_40, frmDmrSmCfg.lblDmrSmCfg_41, frmDmrSmCfg.lblDmrSmCfg_42 _
            , frmDmrSmCfg.lblDmrSmCfg_43, frmDmrSmCfg.lblDmrSmCfg_44, frmDmrSmCfg.lblDmrSmCfg_45, frmDmrSmCfg.lblDmrSmCfg_46, frmDmrSmCfg.lblDmrSmCfg_47 _
            , frmDmrSmCfg.lblDmrSmCfg_48, frmDmrSmCfg.lblDmrSmCfg_49, frmDmrSmCfg.lblDmrSmCfg_50, frmDmrSmCfg.lblDmrSmCfg_51, frmDmrSmCfg.lblDmrSmCfg_52 _
            , frmDmrSmCfg.lblDmrSmCfg_53, frmDmrSmCfg.lblDmrSmCfg_54, frmDmrSmCfg.lblDmrSmCfg_55, frmDmrSmCfg.lblDmrSmCfg_56, frmDmrSmCfg.lblDmrSmCfg_57 _
            , frmDmrSmCfg.lblDmrSmCfg_58, frmDmrSmCfg.lblDmrSmCfg_59, frmDmrSmCfg.lblDmrSmCfg_60, frmDmrSmCfg.lblDmrSmCfg_61, frmDmrSmCfg.lblDmrSmCfg_62 _
            , frmDmrSmCfg.lblDmrSmCfg_63, frmDmrSmCfg.lblDmrSmCfg_64, frmDmrSmCfg.lblDmrSmCfg_65, frmDmrSmCfg.lblDmrSmCfg_66, frmDmrSmCfg.lblDmrSmCfg_67 _
            , frmDmrSmCfg.lblDmrSmCfg_68, frmDmrSmCfg.lblDmrSmCfg_69}

        Dim ComboBoxes() As ComboBox = New ComboBox() {frmDmrSmCfg.cboDmrSmCfg_0, frmDmrSmCfg.cboDmrSmCfg_1, frmDmrSmCfg.cboDmrSmCfg_2 _
            , frmDmrSmCfg.cboDmrSmCfg_3, frmDmrSmCfg.cboDmrSmCfg_4, frmDmrSmCfg.cboDmrSmCfg_5, frmDmrSmCfg.cboDmrSmCfg_6, frmDmrSmCfg.cboDmrSmCfg_7 _
            , frmDmrSmCfg.cboDmrSmCfg_8, frmDmrSmCfg.cboDmrSmCfg_9, frmDmrSmCfg.cboDmrSmCfg_10, frmDmrSmCfg.cboDmrSmCfg_11, frmDmrSmCfg.cboDmrSmCfg_12 _
            , frmDmrSmCfg.cboDmrSmCfg_13, frmDmrSmCfg.cboDmrSmCfg_14, frmDmrSmCfg.cboDmrSmCfg_15, frmDmrSmCfg.cboDmrSmCfg_16, frmDmrSmCfg.cboDmrSmCfg_17 _
            , frmDmrSmCfg.cboDmrSmCfg_18, frmDmrSmCfg.cboDmrSmCfg_19, frmDmrSmCfg.cboDmrSmCfg_20, frmDmrSmCfg.cboDmrSmCfg_21, frmDmrSmCfg.cboDmrSmCfg_22 _
            , frmDmrSmCfg.cboDmrSmCfg_23, frmDmrSmCfg.cboDmrSmCfg_24, frmDmrSmCfg.cboDmrSmCfg_25, frmDmrSmCfg.cboDmrSmCfg_26, frmDmrSmCfg.cboDmrSmCfg_27 _
            , frmDmrSmCfg.cboDmrSmCfg_28, frmDmrSmCfg.cboDmrSmCfg_29, frmDmrSmCfg.cboDmrSmCfg_30, frmDmrSmCfg.cboDmrSmCfg_31, frmDmrSmCfg.cboDmrSmCfg_32 _
            , frmDmrSmCfg.cboDmrSmCfg_33, frmDmrSmCfg.cboDmrSmCfg_34, frmDmrSmCfg.cboDmrSmCfg_35, frmDmrSmCfg.cboDmrSmCfg_36, frmDmrSmCfg.cboDmrSmCfg_37 _
            , frmDmrSmCfg.cboDmrSmCfg_38, frmDmrSmCfg.cboDmrSmCfg_39, frmDmrSmCfg.cboDmrSmCfg_40, frmDmrSmCfg.cboDmrSmCfg_41, frmDmrSmCfg.cboDmrSmCfg_42 _
            , frmDmrSmCfg.cboDmrSmCfg_43, frmDmrSmCfg.cboDmrSmCfg_44, frmDmrSmCfg.cboDmrSmCfg_45, frmDmrSmCfg.cboDmrSmCfg_46, frmDmrSmCfg.cboDmrSmCfg_47 _
            , frmDmrSmCfg.cboDmrSmCfg_48, frmDmrSmCfg.cboDmrSmCfg_49, frmDmrSmCfg.cboDmrSmCfg_50, frmDmrSmCfg.cboDmrSmCfg_51, frmDmrSmCfg.cboDmrSmCfg_52 _
            , frmDmrSmCfg.cboDmrSmCfg_53, frmDmrSmCfg.cboDmrSmCfg_54, frmDmrSmCfg.cboDmrSmCfg_55, frmDmrSmCfg.cboDmrSmCfg_56, frmDmrSmCfg.cboDmrSmCfg_57 _
            , frmDmrSmCfg.cboDmrSmCfg_58, frmDmrSmCfg.cboDmrSmCfg_59, frmDmrSmCfg.cboDmrSmCfg_60, frmDmrSmCfg.cboDmrSmCfg_61, frmDmrSmCfg.cboDmrSmCfg_62 _
            , frmDmrSmCfg.cboDmrSmCfg_63, frmDmrSmCfg.cboDmrSmCfg_64, frmDmrSmCfg.cboDmrSmCfg_65, frmDmrSmCfg.cboDmrSmCfg_66, frmDmrSmCfg.cboDmrSmCfg_67 _
            , frmDmrSmCfg.cboDmrSmCfg_68, frmDmrSmCfg.cboDmrSmCfg_69}

        ' Indexed by the ids stored in tabAtt1. Entry k is chkDmrSmCfg_k, from 0 to 76.
        Dim CkBoxes() As CheckBox = New CheckBox() {frmDmrSmCfg.chkDmrSmCfg_0, frmDmrSmCfg.chkDmrSmCfg_1, frmDmrSmCfg.chkDmrSmCfg_2, frmDmrSmCfg.chkDmrSmCfg_3 _
            , frmDmrSmCfg.chkDmrSmCfg_4, frmDmrSmCfg.chkDmrSmCfg_5, frmDmrSmCfg.chkDmrSmCfg_6, frmDmrSmCfg.chkDmrSmCfg_7, frmDmrSmCfg.chkDmrSmCfg_8 _
            , frmDmrSmCfg.chkDmrSmCfg_9, frmDmrSmCfg.chkDmrSmCfg_10, frmDmrSmCfg.chkDmrSmCfg_11, frmDmrSmCfg.chkDmrSmCfg_12, frmDmrSmCfg.chkDmrSmCfg_13 _
            , frmDmrSmCfg.chkDmrSmCfg_14, frmDmrSmCfg.chkDmrSmCfg_15, frmDmrSmCfg.chkDmrSmCfg_16, frmDmrSmCfg.chkDmrSmCfg_17, frmDmrSmCfg.chkDmrSmCfg_18 _
            , frmDmrSmCfg.chkDmrSmCfg_19, frmDmrSmCfg.chkDmrSmCfg_20, frmDmrSmCfg.chkDmrSmCfg_21, frmDmrSmCfg.chkDmrSmCfg_22, frmDmrSmCfg.chkDmrSmCfg_23 _
            , frmDmrSmCfg.chkDmrSmCfg_24, frmDmrSmCfg.chkDmrSmCfg_25, frmDmrSmCfg.chkDmrSmCfg_26, frmDmrSmCfg.chkDmrSmCfg_27, frmDmrSmCfg.chkDmrSmCfg_28 _
            , frmDmrSmCfg.chkDmrSmCfg_29, frmDmrSmCfg.chkDmrSmCfg_30, frmDmrSmCfg.chkDmrSmCfg_31, frmDmrSmCfg.chkDmrSmCfg_32, frmDmrSmCfg.chkDmrSmCfg_33 _
            , frmDmrSmCfg.chkDmrSmCfg_34, frmDmrSmCfg.chkDmrSmCfg_35, frmDmrSmCfg.chkDmrSmCfg_36, frmDmrSmCfg.chkDmrSmCfg_37, frmDmrSmCfg.chkDmrSmCfg_38 _
            , frmDmrSmCfg.chkDmrSmCfg_39, frmDmrSmCfg.chkDmrSmCfg_40, frmDmrSmCfg.chkDmrSmCfg_41, frmDmrSmCfg.chkDmrSmCfg_42, frmDmrSmCfg.chkDmrSmCfg_43 _
            , frmDmrSmCfg.chkDmrSmCfg_44, frmDmrSmCfg.chkDmrSmCfg_45, frmDmrSmCfg.chkDmrSmCfg_46, frmDmrSmCfg.chkDmrSmCfg_47, frmDmrSmCfg.chkDmrSmCfg_48 _
            , frmDmrSmCfg.chkDmrSmCfg_49, frmDmrSmCfg.chkDmrSmCfg_50, frmDmrSmCfg.chkDmrSmCfg_51, frmDmrSmCfg.chkDmrSmCfg_52, frmDmrSmCfg.chkDmrSmCfg_53 _
            , frmDmrSmCfg.chkDmrSmCfg_54, frmDmrSmCfg.chkDmrSmCfg_55, frmDmrSmCfg.chkDmrSmCfg_56, frmDmrSmCfg.chkDmrSmCfg_57, frmDmrSmCfg.chkDmrSmCfg_58 _
            , frmDmrSmCfg.chkDmrSmCfg_59, frmDmrSmCfg.chkDmrSmCfg_60, frmDmrSmCfg.chkDmrSmCfg_61, frmDmrSmCfg.chkDmrSmCfg_62, frmDmrSmCfg.chkDmrSmCfg_63 _
            , frmDmrSmCfg.chkDmrSmCfg_64, frmDmrSmCfg.chkDmrSmCfg_65, frmDmrSmCfg.chkDmrSmCfg_66, frmDmrSmCfg.chkDmrSmCfg_67, frmDmrSmCfg.chkDmrSmCfg_68 _
            , frmDmrSmCfg.chkDmrSmCfg_69, frmDmrSmCfg.chkDmrSmCfg_70, frmDmrSmCfg.chkDmrSmCfg_71, frmDmrSmCfg.chkDmrSmCfg_72, frmDmrSmCfg.chkDmrSmCfg_73 _
            , frmDmrSmCfg.chkDmrSmCfg_74, frmDmrSmCfg.chkDmrSmCfg_75, frmDmrSmCfg.chkDmrSmCfg_76}


        frmDmrSmCfg.Text = mstrSoftFace(1160)
        Dim Labels() As Label
        ' In configured mode, caption n comes from row n of arrgiOptCfg and arrgstrOptFuncName.
        ' The order of this Labels array, not the label numbers, decides which label a row names:
        ' row 1 names lblDmrSmCfg_19, for example.
        If (gbExtOptHaveCfg = True) Then
            Labels = New Label() {frmDmrSmCfg.lblDmrSmCfg_0, frmDmrSmCfg.lblDmrSmCfg_19, frmDmrSmCfg.lblDmrSmCfg_2, frmDmrSmCfg.lblDmrSmCfg_3 _
                , frmDmrSmCfg.lblDmrSmCfg_12, frmDmrSmCfg.lblDmrSmCfg_6, frmDmrSmCfg.lblDmrSmCfg_4, frmDmrSmCfg.lblDmrSmCfg_16, frmDmrSmCfg.lblDmrSmCfg_11 _
                , frmDmrSmCfg.lblDmrSmCfg_17, frmDmrSmCfg.lblDmrSmCfg_13, frmDmrSmCfg.lblDmrSmCfg_18, frmDmrSmCfg.lblDmrSmCfg_9, frmDmrSmCfg.lblDmrSmCfg_32 _
                , frmDmrSmCfg.lblDmrSmCfg_20, frmDmrSmCfg.lblDmrSmCfg_15, frmDmrSmCfg.lblDmrSmCfg_21, frmDmrSmCfg.lblDmrSmCfg_31, frmDmrSmCfg.lblDmrSmCfg_33 _
                , frmDmrSmCfg.lblDmrSmCfg_34, frmDmrSmCfg.lblDmrSmCfg_35, frmDmrSmCfg.lblDmrSmCfg_36, frmDmrSmCfg.lblDmrSmCfg_37, frmDmrSmCfg.lblDmrSmCfg_5 _
                , frmDmrSmCfg.lblDmrSmCfg_38, frmDmrSmCfg.lblDmrSmCfg_39, frmDmrSmCfg.lblDmrSmCfg_40, frmDmrSmCfg.lblDmrSmCfg_41, frmDmrSmCfg.lblDmrSmCfg_42 _
                , frmDmrSmCfg.lblDmrSmCfg_43, frmDmrSmCfg.lblDmrSmCfg_44, frmDmrSmCfg.lblDmrSmCfg_45, frmDmrSmCfg.lblDmrSmCfg_46, frmDmrSmCfg.lblDmrSmCfg_47 _
                , frmDmrSmCfg.lblDmrSmCfg_48, frmDmrSmCfg.lblDmrSmCfg_49, frmDmrSmCfg.lblDmrSmCfg_50, frmDmrSmCfg.lblDmrSmCfg_51, frmDmrSmCfg.lblDmrSmCfg_52 _
                , frmDmrSmCfg.lblDmrSmCfg_53, frmDmrSmCfg.lblDmrSmCfg_54, frmDmrSmCfg.lblDmrSmCfg_55, frmDmrSmCfg.lblDmrSmCfg_56, frmDmrSmCfg.lblDmrSmCfg_57 _
                , frmDmrSmCfg.lblDmrSmCfg_58, frmDmrSmCfg.lblDmrSmCfg_59, frmDmrSmCfg.lblDmrSmCfg_60, frmDmrSmCfg.lblDmrSmCfg_61, frmDmrSmCfg.lblDmrSmCfg_62 _
                , frmDmrSmCfg.lblDmrSmCfg_63, frmDmrSmCfg.lblDmrSmCfg_64, frmDmrSmCfg.lblDmrSmCfg_65, frmDmrSmCfg.lblDmrSmCfg_66, frmDmrSmCfg.lblDmrSmCfg_67 _
                , frmDmrSmCfg.lblDmrSmCfg_68, frmDmrSmCfg.lblDmrSmCfg_69}

            ' A label whose row is not enabled gets an empty caption, but it still has to be left
            ' out of the layout separately, through tabAtt0.
            For n = 0 To Labels.Count - 1
                If (arrgiOptCfg(n, 1) = 1) Then
                    Labels(n).Text = arrgstrOptFuncName(n)
                Else
                    Labels(n).Text = ""
                End If
            Next
        Else
            ' Without configuration, every caption is taken from fixed text indices in
            ' mstrSoftFace. These captions are set whether or not the layout below makes the
            ' control visible.
            frmDmrSmCfg.lblDmrSmCfg_0.Text = mstrSoftFace(1162) '通道空间序号
            frmDmrSmCfg.lblDmrSmCfg_2.Text = mstrSoftFace(1164) '空间间隔
            frmDmrSmCfg.lblDmrSmCfg_11.Text = mstrSoftFace(1700) '关闭 , 1 ,...4
            frmDmrSmCfg.lblDmrSmCfg_12.Text = mstrSoftFace(1701) '说话计时  , 15秒 ，30秒 ， 45秒 ，60秒 .... 270秒
            frmDmrSmCfg.lblDmrSmCfg_13.Text = mstrSoftFace(1702) '功率保持时间
            frmDmrSmCfg.lblDmrSmCfg_4.Text = mstrSoftFace(1173) '话筒增益
            frmDmrSmCfg.lblDmrSmCfg_14.Text = mstrSoftFace(1703) '0 , 1 .... 10
            frmDmrSmCfg.lblDmrSmCfg_15.Text = mstrSoftFace(1704) '    关,  模拟 , 数字
            frmDmrSmCfg.lblDmrSmCfg_16.Text = mstrSoftFace(1705) '拟数随选项值确定(进入选择信道时)
            frmDmrSmCfg.lblDmrSmCfg_1.Text = mstrSoftFace(1163) '信道空间
            frmDmrSmCfg.lblDmrSmCfg_17.Text = mstrSoftFace(1706)  '静噪  0 , 1 ... 5
            frmDmrSmCfg.lblDmrSmCfg_18.Text = mstrSoftFace(1707)    '发射禁止  0, 1
            frmDmrSmCfg.lblDmrSmCfg_19.Text = mstrSoftFace(1708)   '0 , 1 .... 4
            frmDmrSmCfg.lblDmrSmCfg_3.Text = mstrSoftFace(1170)
            frmDmrSmCfg.lblDmrSmCfg_5.Text = mstrSoftFace(1151)
            frmDmrSmCfg.lblDmrSmCfg_6.Text = mstrSoftFace(1176)
            frmDmrSmCfg.lblDmrSmCfg_9.Text = mstrSoftFace(1167)

            frmDmrSmCfg.lblDmrSmCfg_20.Text = mstrSoftFace(1709) 'RX AGC
            frmDmrSmCfg.lblDmrSmCfg_21.Text = mstrSoftFace(1710) '预选方式
            frmDmrSmCfg.lblDmrSmCfg_22.Text = mstrSoftFace(1711) '音量
            frmDmrSmCfg.lblDmrSmCfg_27.Text = mstrSoftFace(1718) '信道信号音
            frmDmrSmCfg.lblDmrSmCfg_28.Text = mstrSoftFace(1573) '按键按下音
            frmDmrSmCfg.lblDmrSmCfg_29.Text = mstrSoftFace(1572) '调台旋钮音
            frmDmrSmCfg.lblDmrSmCfg_30.Text = mstrSoftFace(430)
            frmDmrSmCfg.lblDmrSmCfg_31.Text = mstrSoftFace(433)
            frmDmrSmCfg.lblDmrSmCfg_32.Text = mstrSoftFace(434)
            frmDmrSmCfg.lblDmrSmCfg_34.Text = mstrSoftFace(436)
            frmDmrSmCfg.lblDmrSmCfg_35.Text = mstrSoftFace(437)
            frmDmrSmCfg.lblDmrSmCfg_36.Text = mstrSoftFace(438)
            frmDmrSmCfg.lblDmrSmCfg_37.Text = mstrSoftFace(439)
            frmDmrSmCfg.lblDmrSmCfg_38.Text = mstrSoftFace(441)
            frmDmrSmCfg.lblDmrSmCfg_39.Text = mstrSoftFace(443)
            frmDmrSmCfg.lblDmrSmCfg_40.Text = mstrSoftFace(444)
            frmDmrSmCfg.lblDmrSmCfg_41.Text = mstrSoftFace(445)
            frmDmrSmCfg.lblDmrSmCfg_42.Text = mstrSoftFace(446)
            frmDmrSmCfg.lblDmrSmCfg_43.Text = mstrSoftFace(447)
            frmDmrSmCfg.lblDmrSmCfg_44.Text = mstrSoftFace(456)
            frmDmrSmCfg.lblDmrSmCfg_45.Text = mstrSoftFace(460)
            frmDmrSmCfg.lblDmrSmCfg_46.Text = mstrSoftFace(461)
            frmDmrSmCfg.lblDmrSmCfg_47.Text = mstrSoftFace(463)
            frmDmrSmCfg.lblDmrSmCfg_48.Text = mstrSoftFace(464)
            frmDmrSmCfg.lblDmrSmCfg_49.Text = mstrSoftFace(1836) ' system alarm tone
            frmDmrSmCfg.lblDmrSmCfg_50.Text = mstrSoftFace(1837)
            frmDmrSmCfg.lblDmrSmCfg_51.Text = mstrSoftFace(1838) ' flip前后边黑设定
            frmDmrSmCfg.lblDmrSmCfg_52.Text = mstrSoftFace(1839) ' two saved setting in smc
            frmDmrSmCfg.lblDmrSmCfg_53.Text = mstrSoftFace(1170)
            frmDmrSmCfg.lblDmrSmCfg_54.Text = mstrSoftFace(1548) '跳选型号
            frmDmrSmCfg.lblDmrSmCfg_55.Text = mstrSoftFace(1566) '受话增益
            frmDmrSmCfg.lblDmrSmCfg_56.Text = mstrSoftFace(1565) '发话增益
            frmDmrSmCfg.lblDmrSmCfg_57.Text = mstrSoftFace(1568) '无线LAN增益
            frmDmrSmCfg.lblDmrSmCfg_58.Text = mstrSoftFace(1570) '无线LAN电源
            frmDmrSmCfg.lblDmrSmCfg_59.Text = mstrSoftFace(1744) '扫描优先信道表
            frmDmrSmCfg.lblDmrSmCfg_60.Text = mstrSoftFace(1743) '扫描恢复延时
            frmDmrSmCfg.lblDmrSmCfg_61.Text = mstrSoftFace(2930) 'CTC&DCS解码持续时间
            frmDmrSmCfg.lblDmrSmCfg_62.Text = mstrSoftFace(2940) 'CTCDCS解码延时释放
            frmDmrSmCfg.lblDmrSmCfg_63.Text = mstrSoftFace(629) '长按定时
            frmDmrSmCfg.lblDmrSmCfg_64.Text = mstrSoftFace(2947) '13KHz
            frmDmrSmCfg.lblDmrSmCfg_65.Text = mstrSoftFace(2948) '7.8KHz
            frmDmrSmCfg.lblDmrSmCfg_66.Text = mstrSoftFace(2980) '射频静音开关
            frmDmrSmCfg.lblDmrSmCfg_67.Text = mstrSoftFace(2981) '发射功率开关
            frmDmrSmCfg.lblDmrSmCfg_68.Text = mstrSoftFace(2962) '多通道按键同步复制通道
            frmDmrSmCfg.lblDmrSmCfg_69.Text = mstrSoftFace(2972) '远程控制时的屏幕超时

            frmDmrSmCfg.lblSmConfig_Rent_0.Text = mstrSoftFace(1840) '租赁模式有效期
            frmDmrSmCfg.lblSmConfig_Rent_1.Text = mstrSoftFace(1841) '有效期单位

        End If
        Dim CheckBoxes() As CheckBox

        ' The check box captions follow the same rule, with rows of arrgiChkCfg and
        ' arrgstrChkFuncName taken in the order of this CheckBoxes array.
        If (gbExtChkHaveCfg = True) Then
            CheckBoxes = New CheckBox() {frmDmrSmCfg.chkDmrSmCfg_20, frmDmrSmCfg.chkDmrSmCfg_18, frmDmrSmCfg.chkDmrSmCfg_23 _
                    , frmDmrSmCfg.chkDmrSmCfg_24, frmDmrSmCfg.chkDmrSmCfg_22 _
                    , frmDmrSmCfg.chkDmrSmCfg_25, frmDmrSmCfg.chkDmrSmCfg_9, frmDmrSmCfg.chkDmrSmCfg_27 _
                    , frmDmrSmCfg.chkDmrSmCfg_26 _
                    , frmDmrSmCfg.chkDmrSmCfg_29, frmDmrSmCfg.chkDmrSmCfg_21 _
                    , frmDmrSmCfg.chkDmrSmCfg_30, frmDmrSmCfg.chkDmrSmCfg_31, frmDmrSmCfg.chkDmrSmCfg_32 _
                    , frmDmrSmCfg.chkDmrSmCfg_33, frmDmrSmCfg.chkDmrSmCfg_34 _
                    , frmDmrSmCfg.chkDmrSmCfg_35, frmDmrSmCfg.chkDmrSmCfg_36 _
                    , frmDmrSmCfg.chkDmrSmCfg_37, frmDmrSmCfg.chkDmrSmCfg_38, frmDmrSmCfg.chkDmrSmCfg_39 _
                    , frmDmrSmCfg.chkDmrSmCfg_40, frmDmrSmCfg.chkDmrSmCfg_41 _
                    , frmDmrSmCfg.chkDmrSmCfg_42, frmDmrSmCfg.chkDmrSmCfg_43 _
                    , frmDmrSmCfg.chkDmrSmCfg_44, frmDmrSmCfg.chkDmrSmCfg_45 _
                    , frmDmrSmCfg.chkDmrSmCfg_46, frmDmrSmCfg.chkDmrSmCfg_47, frmDmrSmCfg.chkDmrSmCfg_48 _
                    , frmDmrSmCfg.chkDmrSmCfg_49 _
                    , frmDmrSmCfg.chkDmrSmCfg_50, frmDmrSmCfg.chkDmrSmCfg_51 _
                    , frmDmrSmCfg.chkDmrSmCfg_52, frmDmrSmCfg.chkDmrSmCfg_53, frmDmrSmCfg.chkDmrSmCfg_54 _
                    , frmDmrSmCfg.chkDmrSmCfg_55 _
                    , frmDmrSmCfg.chkDmrSmCfg_56, frmDmrSmCfg.chkDmrSmCfg_57 _
                    , frmDmrSmCfg.chkDmrSmCfg_58, frmDmrSmCfg.chkDmrSmCfg_59, frmDmrSmCfg.chkDmrSmCfg_60 _
                    , frmDmrSmCfg.chkDmrSmCfg_61 _
                    , frmDmrSmCfg.chkDmrSmCfg_62, frmDmrSmCfg.chkDmrSmCfg_63, frmDmrSmCfg.chkDmrSmCfg_64 _
                    , frmDmrSmCfg.chkDmrSmCfg_65, frmDmrSmCfg.chkDmrSmCfg_66 _
                    , frmDmrSmCfg.chkDmrSmCfg_67, frmDmrSmCfg.chkDmrSmCfg_68 _
                    , frmDmrSmCfg.chkDmrSmCfg_69, frmDmrSmCfg.chkDmrSmCfg_70 _
                    , frmDmrSmCfg.chkDmrSmCfg_71, frmDmrSmCfg.chkDmrSmCfg_72, frmDmrSmCfg.chkDmrSmCfg_73 _
                    , frmDmrSmCfg.chkDmrSmCfg_74 _
                    , frmDmrSmCfg.chkDmrSmCfg_75, frmDmrSmCfg.chkDmrSmCfg_76}
            For n = 0 To CheckBoxes.Count - 1
                If (arrgiChkCfg(n, 1) = 1) Then
                    CheckBoxes(n).Text = arrgstrChkFuncName(n)
                Else
                    CheckBoxes(n).Text = ""
                End If
            Next
        Else

            frmDmrSmCfg.chkDmrSmCfg_20.Text = mstrSoftFace(1712) '收音模式 
            frmDmrSmCfg.chkDmrSmCfg_21.Text = mstrSoftFace(1713) '防噪模式
            frmDmrSmCfg.chkDmrSmCfg_22.Text = mstrSoftFace(1714) '背光按键音
            frmDmrSmCfg.chkDmrSmCfg_23.Text = mstrSoftFace(1715) '按键音
            frmDmrSmCfg.chkDmrSmCfg_9.Text = mstrSoftFace(345) 'rssi enabled
            frmDmrSmCfg.chkDmrSmCfg_3.Text = mstrSoftFace(1168)  'AF终端通道0与CH3通话
            frmDmrSmCfg.chkDmrSmCfg_18.Text = mstrSoftFace(1716) '尾音删除
            frmDmrSmCfg.chkDmrSmCfg_24.Text = mstrSoftFace(1717) 'dtmf
            frmDmrSmCfg.chkDmrSmCfg_25.Text = mstrSoftFace(1794) '副频段选择使能
            frmDmrSmCfg.chkDmrSmCfg_19.Text = mstrSoftFace(1179) '发功率
            frmDmrSmCfg.chkDmrSmCfg_26.Text = mstrSoftFace(1719) 'Fm
            frmDmrSmCfg.chkDmrSmCfg_27.Text = mstrSoftFace(1720) '对讲
            frmDmrSmCfg.chkDmrSmCfg_28.Text = mstrSoftFace(1799) 'US版本
            frmDmrSmCfg.chkDmrSmCfg_29.Text = mstrSoftFace(1800) '环回测试
            ' chkDmrSmCfg_30 gets a different caption for this product, but FetchDmrSmCfgConfig
            ' still reads it from byte 22 either way.
            If (gstrMcuSort = "LYCG003") Then
                frmDmrSmCfg.chkDmrSmCfg_30.Text = mstrSoftFace(1869)
            Else
                frmDmrSmCfg.chkDmrSmCfg_30.Text = mstrSoftFace(1811) '时钟显示
            End If
            frmDmrSmCfg.chkDmrSmCfg_31.Text = mstrSoftFace(665)   '110V
            frmDmrSmCfg.chkDmrSmCfg_32.Text = mstrSoftFace(662) '帧能量增益
            frmDmrSmCfg.chkDmrSmCfg_33.Text = mstrSoftFace(1188) 'roger提示音
            frmDmrSmCfg.chkDmrSmCfg_34.Text = mstrSoftFace(687) '提示音选处境
            frmDmrSmCfg.chkDmrSmCfg_35.Text = mstrSoftFace(686) '无包自动更新
            frmDmrSmCfg.chkDmrSmCfg_36.Text = mstrSoftFace(685)  '有包自动清除
            frmDmrSmCfg.chkDmrSmCfg_37.Text = mstrSoftFace(932) 'ctcss侦测使能
            frmDmrSmCfg.chkDmrSmCfg_38.Text = mstrSoftFace(933)  'FM audio mute enable
            frmDmrSmCfg.chkDmrSmCfg_39.Text = mstrSoftFace(738) '扫描存储
            frmDmrSmCfg.chkDmrSmCfg_40.Text = mstrSoftFace(739) '扫描CTC选通
            frmDmrSmCfg.chkDmrSmCfg_41.Text = mstrSoftFace(621) 'cfm-sel
            frmDmrSmCfg.chkDmrSmCfg_42.Text = mstrSoftFace(631) 'scan-save开启
            frmDmrSmCfg.chkDmrSmCfg_43.Text = mstrSoftFace(632) '开机禁止
            frmDmrSmCfg.chkDmrSmCfg_44.Text = mstrSoftFace(633) '流水灯
            frmDmrSmCfg.chkDmrSmCfg_45.Text = mstrSoftFace(1833) '短按warning 检查电池
            frmDmrSmCfg.chkDmrSmCfg_46.Text = mstrSoftFace(1834) '短按warning GPS_running
            frmDmrSmCfg.chkDmrSmCfg_47.Text = mstrSoftFace(1835) '短按warning 扫描
            frmDmrSmCfg.chkDmrSmCfg_48.Text = mstrSoftFace(1842) '短按warning MBE
            frmDmrSmCfg.chkDmrSmCfg_49.Text = mstrSoftFace(1843) '短按warning 欧盟
            frmDmrSmCfg.chkDmrSmCfg_50.Text = mstrSoftFace(1855) '长按warning 模拟
            frmDmrSmCfg.chkDmrSmCfg_51.Text = mstrSoftFace(1856) '长按warning 数字
            frmDmrSmCfg.chkDmrSmCfg_52.Text = mstrSoftFace(1857)
            frmDmrSmCfg.chkDmrSmCfg_53.Text = mstrSoftFace(1866) '智能引用与复制 
            frmDmrSmCfg.chkDmrSmCfg_54.Text = mstrSoftFace(1898) '三色LED, 顺序模式
            frmDmrSmCfg.chkDmrSmCfg_55.Text = mstrSoftFace(1899) '三色LED,随机模式
            frmDmrSmCfg.chkDmrSmCfg_56.Text = mstrSoftFace(1897) '三色LED主从模式
            frmDmrSmCfg.chkDmrSmCfg_57.Text = mstrSoftFace(3080) '手柄LED环1
            frmDmrSmCfg.chkDmrSmCfg_58.Text = mstrSoftFace(3081) '手柄LED环2
            frmDmrSmCfg.chkDmrSmCfg_59.Text = mstrSoftFace(3082) '通道数4位
            frmDmrSmCfg.chkDmrSmCfg_60.Text = mstrSoftFace(3083) 'LCD主色调
            frmDmrSmCfg.chkDmrSmCfg_61.Text = mstrSoftFace(3084) 'LCD通道1辅色调
            frmDmrSmCfg.chkDmrSmCfg_62.Text = mstrSoftFace(3085) 'LCD通道2辅色调
            frmDmrSmCfg.chkDmrSmCfg_63.Text = mstrSoftFace(3086) 'LCD通道3辅色调
            frmDmrSmCfg.chkDmrSmCfg_64.Text = mstrSoftFace(3087) 'LCD通道4辅色调
            frmDmrSmCfg.chkDmrSmCfg_65.Text = mstrSoftFace(3088) '长波通道4动作
            frmDmrSmCfg.chkDmrSmCfg_66.Text = mstrSoftFace(3089) '远程遥控
            frmDmrSmCfg.chkDmrSmCfg_67.Text = mstrSoftFace(3090) '远程限制发射
            frmDmrSmCfg.chkDmrSmCfg_68.Text = mstrSoftFace(3091) '远程低发射功率
            frmDmrSmCfg.chkDmrSmCfg_69.Text = mstrSoftFace(3092) '远程限制
            frmDmrSmCfg.chkDmrSmCfg_70.Text = mstrSoftFace(3093) '远程无线制限制
            frmDmrSmCfg.chkDmrSmCfg_71.Text = mstrSoftFace(3094) '远程传送TOE帧
            frmDmrSmCfg.chkDmrSmCfg_72.Text = mstrSoftFace(3095) '远程传送状态帧
            frmDmrSmCfg.chkDmrSmCfg_73.Text = mstrSoftFace(3096)  '远程传送短信帧
            frmDmrSmCfg.chkDmrSmCfg_74.Text = mstrSoftFace(3097) '远程错误校验
            frmDmrSmCfg.chkDmrSmCfg_75.Text = mstrSoftFace(2970) '远程无动作关信道
            frmDmrSmCfg.chkDmrSmCfg_76.Text = mstrSoftFace(2971) '定时自复位



        End If

        ' Each enabled row n puts the id from column 0 into slot n, so the slot order sets the
        ' on-screen order. This reads rows 0 to 127 of both configuration arrays, so they must
        ' have at least 128 rows.
        If ((gbExtOptHaveCfg = True) Or (gbExtChkHaveCfg = True)) Then
            For n = 0 To tabAtt0.Count - 1
                If (arrgiOptCfg(n, 1) = 1) Then
                    tabAtt0(n) = arrgiOptCfg(n, 0)
                End If
            Next
            For n = 0 To tabAtt1.Count - 1
                If (arrgiChkCfg(n, 1) = 1) Then
                    tabAtt1(n) = arrgiChkCfg(n, 0)
                End If
            Next
        End If

        ' Blanking slot 16 after it has been filled removes that control from the layout even when
        ' the configuration enabled it.
        If (gbNoDisplayLanguage = True) Then
            tabAtt0(16) = &HFFF '只能USB下载，不能通过CPS
        End If

        ' Worked example: if cboDmrSmCfg_0 starts at Left 1116, the scale is 1.2, so the two
        ' columns are at 300 and 792. A Left of 8 or less falls back to 1.0.
        If (_scaleFactor <= 0) Then
            If frmDmrSmCfg.cboDmrSmCfg_0.Left > 8 Then
                _scaleFactor = frmDmrSmCfg.cboDmrSmCfg_0.Left / 930.0
            Else
                _scaleFactor = 1.0
            End If
        End If
        ' Only elements 1 and 3 are used: the left and right column x positions of combo boxes and
        ' check boxes.
        Dim Xpos(3) As Integer
        Xpos(1) = 250 * _scaleFactor
        Xpos(3) = 660 * _scaleFactor
        Dim TotHs, LineNo, id As Integer
        ' The first row is at y = 55. Items alternate left and right, and the row moves down 35
        ' after every second placed item. Example: three used slots put items at (left, 55),
        ' (right, 55) and (left, 90).
        TotHs = 55
        LineNo = 0
        For n = 0 To tabAtt0.Count - 1
            id = tabAtt0(n)
            If (id <> &HFFF) Then
                ' A combo box sits 3 pixels above the row so its text lines up with the label. The
                ' label's right edge ends 3 pixels before the combo box's left edge.
                If ((LineNo Mod 2) <> 0) Then
                    ComboBoxes(id).Location = New System.Drawing.Point(Xpos(3), TotHs - 3)
                    LblBoxes(id).Location = New System.Drawing.Point(ComboBoxes(id).Location.X - GetTxtWidth(LblBoxes(id)) - 3, TotHs)
                Else
                    ComboBoxes(id).Location = New System.Drawing.Point(Xpos(1), TotHs - 3)
                    LblBoxes(id).Location = New System.Drawing.Point(ComboBoxes(id).Location.X - GetTxtWidth(LblBoxes(id)) - 3, TotHs)
                End If
                ' Only placed controls are made visible here. Controls whose slot is empty keep
                ' whatever visibility they already had.
                LblBoxes(id).Visible = True
                ComboBoxes(id).Visible = True
                LineNo += 1
                If ((LineNo Mod 2) = 0) Then
                    TotHs = TotHs + 35
                End If
            End If
        Next
        ' After a 60-pixel gap the check boxes start a new two-column grid. In the three-item
        ' example the last combo row is at 90, so the first check box row is at 150.
        TotHs = TotHs + 25 + 35
        LineNo = 0
        ' Only slots 0 to 63 of tabAtt1 are walked, so an id configured in a later slot is never
        ' placed or shown.
        For n = 0 To 63
            id = tabAtt1(n)
            If (id <> &HFFF) Then
                If ((LineNo Mod 2) <> 0) Then
                    CkBoxes(id).Location = New System.Drawing.Point(Xpos(3), TotHs)
                Else
                    CkBoxes(id).Location = New System.Drawing.Point(Xpos(1), TotHs)
                End If
                CkBoxes(id).Visible = True
                LineNo += 1
                If ((LineNo Mod 2) = 0) Then
                    TotHs = TotHs + 35
                End If
            End If
        Next
        ' The rental count controls are placed on the same row as cboDmrSmCfg_52, in a chain of
        ' fixed offsets (46, 29 and 36 pixels). The labels are dropped 5 pixels so their text
        ' lines up with the combo box.
        If (frmDmrSmCfg.lblDmrSmCfg_52.Visible) Then
            Dim cbTop As Integer = frmDmrSmCfg.cboDmrSmCfg_52.Location.Y
            frmDmrSmCfg.lblSmConfig_Rent_0.Location = New System.Drawing.Point(frmDmrSmCfg.cboDmrSmCfg_52.Location.X + 46 + 0, cbTop + 5)
            frmDmrSmCfg.cboSmConfig_Rent_0.Location = New System.Drawing.Point(frmDmrSmCfg.lblSmConfig_Rent_0.Location.X + 29 + 0, cbTop)
            frmDmrSmCfg.lblSmConfig_Rent_1.Location = New System.Drawing.Point(frmDmrSmCfg.cboSmConfig_Rent_0.Location.X + 36 + 0, cbTop + 5)
            frmDmrSmCfg.lblSmConfig_Rent_0.Visible = True
            frmDmrSmCfg.lblSmConfig_Rent_1.Visible = True
            frmDmrSmCfg.cboSmConfig_Rent_0.Visible = True
        End If

        'add items into comboboxes
        frmDmrSmCfg.cboDmrSmCfg_0.Items.Clear()
        ' Both product variants give cboDmrSmCfg_0 six entries, a text entry followed by five
        ' ratios, which the fetch's fallback index 4 relies on.
        frmDmrSmCfg.cboDmrSmCfg_0.Items.Add(mstrSoftFace(1182))
        If gstrMcuSort = "LYCG003" Then
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 1")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 3")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 6")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 8")
            frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1 - 10")
        Else
            For n = 1 To 5
                frmDmrSmCfg.cboDmrSmCfg_0.Items.Add("1" + "-" + CStr(n))
            Next
        End If
        frmDmrSmCfg.cboDmrSmCfg_2.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_2.Items.Add(mstrSoftFace(1183))
        For n = 1 To 250
            frmDmrSmCfg.cboDmrSmCfg_2.Items.Add(CStr(n * 2))
        Next

        frmDmrSmCfg.cboDmrSmCfg_11.Items.Clear()
        ' The region list length comes from RegionIndex (entries 1 to RegionIndex) or is seven
        ' built-in entries. This is why the fetch picks its fallback by item count.
        If (RegionIndex >= 1) Then
            For n = 1 To RegionIndex
                frmDmrSmCfg.cboDmrSmCfg_11.Items.Add(mstrSoftFace(RegionNameList(n)))
            Next
        Else
            For n = 0 To 6
                frmDmrSmCfg.cboDmrSmCfg_11.Items.Add(mstrSoftFace(1730 + n))
            Next
        End If
        frmDmrSmCfg.cboDmrSmCfg_12.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_12.Items.Add(mstrSoftFace(1737))
        For n = 1 To 18
            frmDmrSmCfg.cboDmrSmCfg_12.Items.Add(CStr(n * 15) + mstrSoftFace(1738))
        Next

        frmDmrSmCfg.cboDmrSmCfg_13.Items.Clear()
        If (DeviceModelCode > 0) Then
            For n = 0 To DeviceModelCode - 1
                frmDmrSmCfg.cboDmrSmCfg_13.Items.Add(mstrSoftFace(ModelTextIds(n)))
            Next
        Else
            For n = 0 To 13
                frmDmrSmCfg.cboDmrSmCfg_13.Items.Add(mstrSoftFace(1745 + n))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_4.Items.Clear()
        For n = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_4.Items.Add(CStr(n) + mstrSoftFace(1766))
        Next

        ' These eight entries are only suggestions. FetchDmrSmCfgConfig sets Text directly, and
        ' SetScrambleFrequency parses whatever text is there.
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2700")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2800")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("2900")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3000")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3100")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3200")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3300")
        frmDmrSmCfg.cboDmrSmCfg_5.Items.Add("3400")

        frmDmrSmCfg.cboDmrSmCfg_14.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_14.Items.Add(mstrSoftFace(1759))
        For n = 1 To 10
            frmDmrSmCfg.cboDmrSmCfg_14.Items.Add(CStr(n) + mstrSoftFace(1760))
        Next
        frmDmrSmCfg.cboDmrSmCfg_15.Items.Clear()
        For n = 0 To 3
            frmDmrSmCfg.cboDmrSmCfg_15.Items.Add(mstrSoftFace(1761 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_16.Items.Clear()
        Dim ModuTxt As String
        ' A six- or seven-character value is split on underscores: the first field is the item
        ' count and the second the first text index. For example, "4_1800" would add texts 1800 to
        ' 1803. Any other length gives the ten built-in levels.
        ModuTxt = ReadIni("Soft_Cfg", "VoxLevelPara")
        If Len(ModuTxt) = 7 OrElse Len(ModuTxt) = 6 Then
            Dim tempfields(0) As String, startx, nouser As Integer
            tempfields(0) = ""
            SplitToStrings(tempfields, ModuTxt, "_"c)
            nouser = tempfields(0)
            startx = tempfields(1)
            For n = 0 To nouser - 1
                frmDmrSmCfg.cboDmrSmCfg_16.Items.Add((mstrSoftFace(startx + n)))
            Next
        Else
            For n = 1 To 10
                frmDmrSmCfg.cboDmrSmCfg_16.Items.Add(CStr(n) + mstrSoftFace(1766))
            Next
        End If
        frmDmrSmCfg.cboDmrSmCfg_32.Items.Clear()
        ' A missing or non-numeric bound, including the "Error" result, falls back to 0 and 5.
        ' With the defaults the list is "0" to "5", and the fetch stores the index, not the number
        ' shown.
        Dim volMin As String = ReadIni("Soft_Cfg", "VolumeMinLevel")
        If volMin = "Error" Or Not IsNumeric(volMin) Then
            volMin = "0"
        End If
        Dim volMax As String = ReadIni("Soft_Cfg", "VolumeMaxLevel")
        If volMax = "Error" Or Not IsNumeric(volMax) Then
            volMax = "5"
        End If
        For n = CInt(volMin) To CInt(volMax)
            frmDmrSmCfg.cboDmrSmCfg_32.Items.Add(CStr(n) & "")
        Next
        frmDmrSmCfg.cboDmrSmCfg_34.Items.Clear()
        ' The channel memory list has giRegionChListName_ExtCnt entries, or four when that count
        ' is zero.
        If (giRegionChListName_ExtCnt > 0) Then
            For n = 0 To giRegionChListName_ExtCnt - 1
                frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(mstrSoftFace(436) + " " + CStr(n + 1)) '通道记忆 1,....
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(mstrSoftFace(436) + " " + "1") '通道记忆 1,....
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(mstrSoftFace(436) + " " + "2") '通道记忆 1,....
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(mstrSoftFace(436) + " " + "3") '通道记忆 1,....
            frmDmrSmCfg.cboDmrSmCfg_34.Items.Add(mstrSoftFace(436) + " " + "4") '通道记忆 1,....
        End If
        frmDmrSmCfg.cboDmrSmCfg_35.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_35.Items.Add(mstrSoftFace(1730))
        frmDmrSmCfg.cboDmrSmCfg_35.Items.Add(mstrSoftFace(1731))
        frmDmrSmCfg.cboDmrSmCfg_36.Items.Clear()
        For n = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_36.Items.Add(CStr(n + 1) + mstrSoftFace(404))
        Next
        frmDmrSmCfg.cboDmrSmCfg_37.Items.Clear()
        For n = 0 To 9
            frmDmrSmCfg.cboDmrSmCfg_37.Items.Add(CStr(n + 1) + mstrSoftFace(399))
        Next
        frmDmrSmCfg.cboDmrSmCfg_38.Items.Clear()
        For n = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_38.Items.Add(mstrSoftFace(442) + CStr(n + 1))
        Next
        frmDmrSmCfg.cboDmrSmCfg_39.Items.Clear()
        ' The three-entry version inserts text 747 between 635 and 636, so a stored index 1 means
        ' different things in the two modes.
        If (gbTxPowerHml) Then
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(mstrSoftFace(635))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(mstrSoftFace(747))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(mstrSoftFace(636))
        Else
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(mstrSoftFace(635))
            frmDmrSmCfg.cboDmrSmCfg_39.Items.Add(mstrSoftFace(636))
        End If
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(mstrSoftFace(550))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(mstrSoftFace(551))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(mstrSoftFace(552))
        frmDmrSmCfg.cboDmrSmCfg_40.Items.Add(mstrSoftFace(553))
        frmDmrSmCfg.cboDmrSmCfg_41.Items.Clear()
        ' 256 entries are added, so index k shows k + 1.
        For n = 0 To 255
            frmDmrSmCfg.cboDmrSmCfg_41.Items.Add(CStr(n + 1))
        Next
        frmDmrSmCfg.cboDmrSmCfg_42.Items.Clear()
        For n = 0 To 63
            frmDmrSmCfg.cboDmrSmCfg_42.Items.Add(CStr(n + 0))
        Next
        frmDmrSmCfg.cboDmrSmCfg_43.Items.Clear()
        For n = 0 To 7
            frmDmrSmCfg.cboDmrSmCfg_43.Items.Add(mstrSoftFace(448 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_44.Items.Clear()
        For n = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_44.Items.Add(mstrSoftFace(457 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_45.Items.Clear()
        For n = 0 To 1
            frmDmrSmCfg.cboDmrSmCfg_45.Items.Add(mstrSoftFace(458 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_47.Items.Clear()
        ' The DeviceSerialText value gives 21 or 11 entries, and a byte beyond the list is reset
        ' to 0 by the fetch.
        If (DeviceSerialText = "Sort_0") Then
            frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(mstrSoftFace(550))
            For n = 1 To 20
                frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(CStr(n))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(mstrSoftFace(550))
            For n = 1 To 10
                frmDmrSmCfg.cboDmrSmCfg_47.Items.Add(CStr(n))
            Next
        End If
        frmDmrSmCfg.cboDmrSmCfg_48.Items.Clear()
        ' The loop runs from 0 to GridColumnCount inclusive, so there is one more entry than
        ' GridColumnCount.
        For n = 0 To GridColumnCount
            frmDmrSmCfg.cboDmrSmCfg_48.Items.Add(CStr(n + 1) + " " + mstrSoftFace(465))
        Next
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1730))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1549))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1550))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1551))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1552))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1553))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1554))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1555))
        frmDmrSmCfg.cboDmrSmCfg_54.Items.Add(mstrSoftFace(1556))
        frmDmrSmCfg.cboDmrSmCfg_55.Items.Clear()
        Dim tempSpa, tempSpe As Integer
        Dim LineStr As String
        ' Speaker gain defaults to 0 to 63 (64 entries) and mic gain to 0 to 15. Each bound is
        ' replaced only when the INI value is numeric, and the list starts at the minimum.
        tempSpa = 0
        tempSpe = 63
        LineStr = ReadIni("Soft_Cfg", "SpkGainMin")
        If (IsNumeric(LineStr) = True) Then tempSpa = CInt(LineStr)
        LineStr = ReadIni("Soft_Cfg", "SpkGainMax")
        If (IsNumeric(LineStr) = True) Then tempSpe = CInt(LineStr)
        For n = tempSpa To tempSpe
            frmDmrSmCfg.cboDmrSmCfg_55.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_56.Items.Clear()
        tempSpa = 0
        tempSpe = 15
        LineStr = ReadIni("Soft_Cfg", "MicGainMin")
        If (IsNumeric(LineStr) = True) Then tempSpa = CInt(LineStr)
        LineStr = ReadIni("Soft_Cfg", "MicGainMax")
        If (IsNumeric(LineStr) = True) Then tempSpe = CInt(LineStr)
        For n = tempSpa To tempSpe
            frmDmrSmCfg.cboDmrSmCfg_56.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_51.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_51.Items.Add(mstrSoftFace(1792))
        For n = 1 To 60
            frmDmrSmCfg.cboDmrSmCfg_51.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_57.Items.Clear()

        frmDmrSmCfg.cboDmrSmCfg_57.Items.Add(mstrSoftFace(1792))
        For n = 1 To 10
            frmDmrSmCfg.cboDmrSmCfg_57.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_58.Items.Clear()


        ' When ContactSlotIndex is zero or less, the six built-in entries are used, matching the
        ' fetch's fallback index 3.
        If (ContactSlotIndex > 0) Then
            For n = 0 To ContactSlotIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(ContactTextIds(n)))
            Next
        Else
            '模拟输出(25ms),模拟输出(传递模式),数字输出,2005模式,温度,GPS
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1858))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1859))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1860))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1861))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1862))
            frmDmrSmCfg.cboDmrSmCfg_58.Items.Add(mstrSoftFace(1863))


        End If

        ' Must run before byte 230 is tested, in the same position as in FetchDmrSmCfgConfig, so
        ' the list size and the fetched number use the same digit mode.
        Call DmrFskCfgModule.ApplyNoShowOption()
        frmDmrSmCfg.cboDmrSmCfg_59.Items.Clear()
        ' Bit 0x40 of byte 230 gives 2048 four-digit entries ("0000" to "2047"). Otherwise there
        ' are 200 three-digit entries ("000" to "199").
        If ((gbytMcuFlash(ConfigBase + 230) And &H40) <> 0) Then '四位数
            For n = 0 To 2047
                frmDmrSmCfg.cboDmrSmCfg_59.Items.Add(Format(n, "0000"))
            Next
        Else
            For n = 0 To 199
                frmDmrSmCfg.cboDmrSmCfg_59.Items.Add(Format(n, "000"))
            Next
        End If

        frmDmrSmCfg.cboDmrSmCfg_60.Items.Clear()

        frmDmrSmCfg.cboDmrSmCfg_60.Items.Add(mstrSoftFace(1792))
        For n = 1 To 7
            frmDmrSmCfg.cboDmrSmCfg_60.Items.Add(mstrSoftFace(2919 + n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_61.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(mstrSoftFace(2931))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(mstrSoftFace(2932))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(mstrSoftFace(2933))
        frmDmrSmCfg.cboDmrSmCfg_61.Items.Add(mstrSoftFace(2934))

        frmDmrSmCfg.cboDmrSmCfg_62.Items.Clear()

        frmDmrSmCfg.cboDmrSmCfg_62.Items.Add(mstrSoftFace(1792))
        For n = 1 To 30
            frmDmrSmCfg.cboDmrSmCfg_62.Items.Add(CStr(n) + " " + mstrSoftFace(399))
        Next
        frmDmrSmCfg.cboDmrSmCfg_63.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_63.Items.Add(mstrSoftFace(1792))
        frmDmrSmCfg.cboDmrSmCfg_63.Items.Add(mstrSoftFace(1793))

        frmDmrSmCfg.cboDmrSmCfg_64.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_64.Items.Add(mstrSoftFace(2949))
        frmDmrSmCfg.cboDmrSmCfg_64.Items.Add(mstrSoftFace(2950))

        frmDmrSmCfg.cboDmrSmCfg_65.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_65.Items.Add(mstrSoftFace(2949))
        frmDmrSmCfg.cboDmrSmCfg_65.Items.Add(mstrSoftFace(2950))

        frmDmrSmCfg.cboDmrSmCfg_66.Items.Clear()
        ' If giChannelNumTotal is zero or less these lists stay empty, which is why the fetch
        ' checks Items.Count before selecting.
        For n = 1 To giChannelNumTotal
            frmDmrSmCfg.cboDmrSmCfg_66.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_67.Items.Clear()
        For n = 1 To giChannelNumTotal
            frmDmrSmCfg.cboDmrSmCfg_67.Items.Add(CStr(n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_68.Items.Clear()
        For n = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_68.Items.Add(mstrSoftFace(2963 + n))
        Next

        frmDmrSmCfg.cboDmrSmCfg_69.Items.Clear()

        frmDmrSmCfg.cboDmrSmCfg_69.Items.Add(mstrSoftFace(1737))
        For n = 1 To 15
            frmDmrSmCfg.cboDmrSmCfg_69.Items.Add(CStr(100 * n) + " " + mstrSoftFace(373))
        Next

        ' With the VFO flag set both lists get the same two entries, matching the offset-by-one
        ' byte mapping in the fetch.
        If gstrNoShowWorkMode_VfoMode = "True" Then
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(mstrSoftFace(1768))
            frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(mstrSoftFace(1769))
            frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(mstrSoftFace(1768))
            frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(mstrSoftFace(1769))
        Else
            ' A list is rebuilt only when its own group count is positive. If only one count is
            ' positive, the other list is not cleared and keeps its earlier items.
            If ((SelCallGroupIndex > 0) Or (SmsGroupIndex > 0)) Then
                If (SelCallGroupIndex > 0) Then
                    frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
                    For n = 0 To SelCallGroupIndex - 1
                        frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(mstrSoftFace(SelCallTextIds(n)))
                    Next
                End If
                If (SmsGroupIndex > 0) Then
                    frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
                    For n = 0 To SmsGroupIndex - 1
                        frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(mstrSoftFace(SmsTextIds(n)))
                    Next
                End If
            Else
                frmDmrSmCfg.cboDmrSmCfg_17.Items.Clear()
                For n = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_17.Items.Add(mstrSoftFace(1767 + n))
                Next
                frmDmrSmCfg.cboDmrSmCfg_18.Items.Clear()
                For n = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_18.Items.Add(mstrSoftFace(1767 + n))
                Next
            End If
        End If

        frmDmrSmCfg.cboDmrSmCfg_19.Items.Clear()
        For n = 0 To 8
            frmDmrSmCfg.cboDmrSmCfg_19.Items.Add(mstrSoftFace(1770 + n))
        Next

        ' The key list cboDmrSmCfg_53 is rebuilt only in this branch. It starts with text 1183, so
        ' matching item positions are one more than their position in arrgiAnSortList_ExtList.
        If (CurrentChannelIndex > 0) AndAlso (giAnSortList_ExtCnt > 0) Then
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            For n = 0 To CurrentChannelIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(mstrSoftFace(GroupTextIds(n)))
            Next
            frmDmrSmCfg.cboDmrSmCfg_53.Items.Clear()
            frmDmrSmCfg.cboDmrSmCfg_53.Items.Add(mstrSoftFace(1183))
            For n = 0 To giAnSortList_ExtCnt - 1
                frmDmrSmCfg.cboDmrSmCfg_53.Items.Add(mstrSoftFace(arrgiAnSortList_ExtList(n)))
            Next
        ElseIf (giAnSortList_ExtCnt > 0) Then
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            For n = 0 To giAnSortList_ExtCnt - 1
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(mstrSoftFace(arrgiAnSortList_ExtList(n)))
            Next
        Else
            ' The fallback language list has two entries when gbNoDisplayVoiceChs is set and three
            ' otherwise (texts 1183 to 1185).
            frmDmrSmCfg.cboDmrSmCfg_3.Items.Clear()
            If (gbNoDisplayVoiceChs) Then
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(mstrSoftFace(1183))
                frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(mstrSoftFace(1185))
            Else
                For n = 0 To 2
                    frmDmrSmCfg.cboDmrSmCfg_3.Items.Add(mstrSoftFace(1183 + n))
                Next
            End If
        End If

        frmDmrSmCfg.cboDmrSmCfg_6.Items.Clear()
        frmDmrSmCfg.cboDmrSmCfg_6.Items.Add(mstrSoftFace(1779))
        For n = 1 To 7
            frmDmrSmCfg.cboDmrSmCfg_6.Items.Add(mstrSoftFace(1780) + CStr(n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_9.Items.Clear()
        For n = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_9.Items.Add(mstrSoftFace(1785 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_20.Items.Clear()
        For n = 0 To 2
            frmDmrSmCfg.cboDmrSmCfg_20.Items.Add(mstrSoftFace(1739 + n))
        Next
        frmDmrSmCfg.cboDmrSmCfg_21.Items.Clear()
        ' The encryption list has EncryptGroupIndex entries, or texts 402 and 401 in that order
        ' when the count is zero.
        If (EncryptGroupIndex > 0) Then
            For n = 0 To EncryptGroupIndex - 1
                frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(mstrSoftFace(EncryptTextIds(n)))
            Next
        Else
            frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(mstrSoftFace(402))
            frmDmrSmCfg.cboDmrSmCfg_21.Items.Add(mstrSoftFace(401))
        End If

        ' The tooltip is added only when the configuration lock is off, and it is not removed when
        ' the lock is on.
        If (Not EnableConfigLock) Then
            frmDmrSmCfg.ttDmrSmCfg_0.SetToolTip(frmDmrSmCfg.lblDmrSmCfg_53, mstrSoftFace(3037))
        End If

        ' Ends every BeginUpdate started at the top of the method, over the same two levels of
        ' controls, so all lists redraw once with their final items.
        For Each ControlObj As Control In frmDmrSmCfg.Controls
            If TypeOf ControlObj Is ComboBox Then
                CType(ControlObj, ComboBox).EndUpdate()

            End If

            If ControlObj.HasChildren Then
                For Each Child As Control In ControlObj.Controls
                    If TypeOf Child Is ComboBox Then
                        CType(Child, ComboBox).EndUpdate()
                    End If
                Next

            End If
        Next

        frmDmrSmCfg.ResumeLayout(True)
        Return True
    End Function

    ''' <summary>
    ''' Rewrites byte 4 according to gintLangSel: selections 1 and 2 give 1, and every other value
    ''' gives 2. It always returns True.
    ''' </summary>
    Public Function ApplyModeSetting() As Boolean
        Dim n As Integer
        Select Case (gintLangSel)
            Case 1
                n = 1
            Case 2
                n = 1
            Case 3
                n = 2
            Case Else
                n = 2
        End Select

        ' The rewrite happens only when the byte is already nonzero and IntroTextLine is not
        ' "False", so a zero byte stays zero. For example, gintLangSel 3 with byte 4 at 1 stores
        ' 2.
        If (gbytMcuFlash(ConfigBase + 4) <> 0) AndAlso (IntroTextLine <> "False") Then
            gbytMcuFlash(ConfigBase + 4) = n
        End If

        Return True
    End Function
    ''' <summary>
    ''' Converts the scramble frequency text back into bytes 19 and 20, as the inverse of the
    ''' display conversion in FetchDmrSmCfgConfig. An empty string leaves the bytes unchanged, and
    ''' the result is always True.
    ''' </summary>
    Function SetScrambleFrequency(strScrFre As String) As Boolean
        'Starting at 300Hz and ending at 4000Hz.
        If (strScrFre <> "") Then
            Dim Temp As Integer
            ' A non-numeric value or one outside 300 to 4000 becomes 3400, and the combo box text
            ' is reset so the screen shows the value that is stored.
            If (IsNumeric(strScrFre) = True) Then
                Temp = CInt(strScrFre)
                If (Temp < 300 Or Temp > 4000) Then
                    Temp = 3400
                    frmDmrSmCfg.cboDmrSmCfg_5.Text = Temp
                End If
            Else
                Temp = 3400
                frmDmrSmCfg.cboDmrSmCfg_5.Text = Temp
            End If
            ' Scales by 65536/18466 and rounds on assignment. Worked example: 3400 * 65536 / 18466
            ' is about 12066.6, so 12067 is stored, and it reads back as 3400 in
            ' FetchDmrSmCfgConfig.
            Temp = (Temp * &H10000) / 18466#
            ' For inputs from 300 to 4000 the result is at most about 14196, so this Mod leaves it
            ' unchanged.
            Temp = Temp Mod &H10000
            ' Stored big-endian, as the fetch reads it. In the example, 12067 gives 35 in byte 20
            ' and 47 in byte 19.
            gbytMcuFlash(ConfigBase + 20) = Temp Mod &H100
            gbytMcuFlash(ConfigBase + 19) = Temp \ &H100
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reloads the screen from the mirror when the form is activated. It does nothing unless
    ''' ModeGate.ExtFuncEnabled is set and the first load has succeeded, and errors are reported
    ''' through ShowErr.
    ''' </summary>
    Public Sub OnFormActivated()
        On Error GoTo err1
        If (ModeGate.ExtFuncEnabled = False) Then Exit Sub
        If (DmrSmIsLoaded = False) Then Exit Sub
        FetchDmrSmCfgConfig()
        Exit Sub
err1:
        ShowErr("modDmrSmCfg->DmrSmCfg_OnFormActivated  260926_0915  261001_091347")
    End Sub

    ''' <summary>
    ''' Performs the same guarded reload as OnFormActivated, for use after the mirror bytes have
    ''' changed. Without the DmrSmIsLoaded check, a fetch before PopulateControls would run against
    ''' unfilled lists and overwrite valid bytes with defaults.
    ''' </summary>
    Public Sub RefreshFromMirror()
        On Error GoTo err1
        If (ModeGate.ExtFuncEnabled = False) Then Exit Sub
        If (DmrSmIsLoaded = False) Then Exit Sub
        FetchDmrSmCfgConfig()
        Exit Sub
err1:
        ShowErr("modDmrSmCfg->DmrSmCfg_RefreshFromMirror  260926_0915  261001_091348")

    End Sub

#End Region
End Module
