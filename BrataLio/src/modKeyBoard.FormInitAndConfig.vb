Partial Module modKeyBoard
    Public arrgbytLongKeyAdVal() As Byte
    ' Names of the programmable keys of an external key set (gstrKeySort "KEY_SORT_..."), giKeyCount
    ' of them; index i names the key of grbKeyBoard_i. FetchKeySet fills it from the DMR settings.
    Public arrgstrKeyName_ExtList() As String


    Public Function KeyBoardFuncName(iKeyFunc As Integer) As String
        On Error GoTo Err_KeyBoardFuncName
        Dim i As Integer
        Dim strName As String
        strName = ""
        ' Position i here pairs with position i in arrgstrKeyFuncName. The first matching code
        ' wins, and no match returns "".
        For i = 0 To arrgbytLongKeyAdVal.Count - 1
            If arrgbytLongKeyAdVal(i) = iKeyFunc Then
                strName = arrgstrKeyFuncName(i)
                Exit For
            End If
        Next
        KeyBoardFuncName = strName
        Exit Function
' Errors, such as an unset code table or a shorter name table, are reported and also return "".
Err_KeyBoardFuncName:
        ShowErr("modKeyBoard->KeyBoardFuncName")
        KeyBoardFuncName = strName
        Exit Function
    End Function

    Public Function KeyBoardShowEnable(strShowEnable As String) As Boolean
        On Error GoTo Err_KeyBoardShowEnable
        If strShowEnable = "0" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = False
            frmKeyBoard.grbKeyBoard_0.Enabled = False
            frmKeyBoard.grbKeyBoard_1.Enabled = False
            frmKeyBoard.grbKeyBoard_2.Enabled = False
            frmKeyBoard.grbKeyBoard_3.Enabled = False
        ElseIf strShowEnable = "1" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = True
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
        Else
            frmKeyBoard.chkKeyBoard_0.Visible = False
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
        End If
        ' False is returned only when a control update raised an error.
        KeyBoardShowEnable = True
        Exit Function
Err_KeyBoardShowEnable:
        ShowErr("modKeyBoard->KeyBoardShowEnable")
        KeyBoardShowEnable = False
        Exit Function
    End Function

    ''' <summary>
    ''' Rebuilds the key panels for the connected radio. For gstrMcuSort "DMR0" it returns True
    ''' without touching the form.
    ''' </summary>
    Public Function KeyBoardInitOp() As Boolean

        If gstrMcuSort = "DMR0" Then
            Return True
        End If

        ' Defers layout while many Visible flags change; ResumeLayout(True) then does a single
        ' layout pass.
        frmKeyBoard.SuspendLayout()

        ' Must stay paired with ProgramOptMask_Dec below. KeyBoardFetchConfig runs its own nested
        ' pair inside this one.
        ProgramOptMask_Inc()

        ' KeyBoardFetchConfig only ever sets panels visible and never hides them, so it has to
        ' run after KeyBoardHideGrb.
        KeyBoardHideGrb()

        KeyBoardFetchConfig()

        ProgramOptMask_Dec()
        frmKeyBoard.ResumeLayout(True)

        Return True
    End Function

    ''' <summary>
    ''' Shows the panels the model has. It also forces the key-lock byte into 5-199 and selects each
    ''' key combo from its stored byte. Out-of-range bytes are written back into gbytMcuFlash, so
    ''' loading the form can change the image.
    ''' </summary>
    Public Function KeyBoardFetchConfig() As Boolean
        ' The SelectedIndex assignments below can raise SelectedIndexChanged, and they all run
        ' inside this ProgramOptMask_Inc/ProgramOptMask_Dec pair.
        ProgramOptMask_Inc()
        ' Mid(..., 1, 9) takes the first nine characters, so any name starting with KEY_SORT_
        ' passes. When it passes, the model chain below is skipped, even
        ' if no panel ends up shown.
        If gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' With giKeyCount below 1 nothing is shown on this path.
            If giKeyCount >= 1 Then
                ' Panels 0-5 each appear only when the label at the same index is non-empty.
                If arrgstrKeyName_ExtList(0) <> "" Then '显示第一个按键
                    frmKeyBoard.grbKeyBoard_0.Visible = True
                End If

                If arrgstrKeyName_ExtList(1) <> "" Then
                    frmKeyBoard.grbKeyBoard_1.Visible = True
                End If

                If arrgstrKeyName_ExtList(2) <> "" Then
                    frmKeyBoard.grbKeyBoard_2.Visible = True
                End If

                If arrgstrKeyName_ExtList(3) <> "" Then
                    frmKeyBoard.grbKeyBoard_3.Visible = True
                End If
                If arrgstrKeyName_ExtList(4) <> "" Then
                    frmKeyBoard.grbKeyBoard_4.Visible = True
                End If
                If arrgstrKeyName_ExtList(5) <> "" Then
                    frmKeyBoard.grbKeyBoard_5.Visible = True
                End If

            End If


        ElseIf gi_RADIO_MODEL = &H67 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H68 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H6E And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H6F And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H70 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H69 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H6D And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HBB And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H74 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &H72 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HC3 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HAA And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HAA And (gbytRadioIdLow_Cfg And &HF0) = &H20 Or gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H11 Or gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H12 Or gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H21 Or gi_RADIO_MODEL = &HAC And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HC0 And gbytRadioIdLow_Cfg = &H12 Or gi_RADIO_MODEL = &HC1 And gbytRadioIdLow_Cfg = &H12 Then
            ' In the condition above, "=" binds tighter than And and And tighter than Or, so each
            ' product/version pair is tested as a unit. Masking with &HF0 compares only the high
            ' nibble, so &H12 and &H1F both equal &H10. Tests without the mask need an exact
            ' version.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HAB And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HAB And gbytRadioIdLow_Cfg = &H21 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H20 Or gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H30 Or gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H40 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HBA And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Or gi_RADIO_MODEL = &H76 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Here the mask is &H3F And &HF0 = &H30, so only bits 4 and 5
            ' count. Versions &H12 and &H52 both give &H10.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf gi_RADIO_MODEL = &HBF And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Or gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H20 Or gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf gi_RADIO_MODEL = &HC8 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HB8 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HAF And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf gi_RADIO_MODEL = &HB2 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True

        ElseIf gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H19 Then
            ' And 63 keeps the low six bits, so versions &H19 and &H59 both match.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H21 Then

        ElseIf gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Or gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H20 Or gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30 Then
            ' Branches are tried in order. A &HC4 version whose low six bits are &H21 stops at the
            ' empty branch above and shows no panel. If it reached this test, &H21 And &H30 = &H20
            ' would match and show two panels.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf gi_RADIO_MODEL = &HC2 And gbytRadioIdLow_Cfg = &H21 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf gi_RADIO_MODEL = &HC2 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf gi_RADIO_MODEL = &H6B And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = &HBC And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
            frmKeyBoard.grbKeyBoard_3.Visible = True
        End If

        ' One of the listed model/version pairs selects default 19; every other case uses 39.
        ' OrElse stops at the first true term.
        If gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H11 OrElse gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H18 OrElse gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H11 OrElse gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H16 OrElse gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H1A Then
            ' A stored key-lock value is kept only when it is 5 to 199. Anything else is replaced
            ' by the default.
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 64) < 5 Then
                gbytMcuFlash(giSETMOMDE_ADDR_START + 64) = 19
            End If
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 64) >= 200 Then
                gbytMcuFlash(giSETMOMDE_ADDR_START + 64) = 19
            End If
        Else
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 64) < 5 Then
                gbytMcuFlash(giSETMOMDE_ADDR_START + 64) = 39
            End If
            If gbytMcuFlash(giSETMOMDE_ADDR_START + 64) >= 200 Then
                gbytMcuFlash(giSETMOMDE_ADDR_START + 64) = 39
            End If
        End If


        ' The index is the value minus 5: 5 gives 0, 19 gives 14, 39 gives 34, 199 gives 194.
        ' cboKeyBoard_20 needs at least 195 items, or setting SelectedIndex throws
        ' ArgumentOutOfRangeException.
        frmKeyBoard.cboKeyBoard_20.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 64) - 5
        Dim autoOpenAdjMode As String
        ' Compared with "True" below.
        autoOpenAdjMode = ReadIni("Soft_Cfg", "AutoOpenAdjMode")

        ' Each key has one byte past giSETMOMDE_ADDR_START. Offsets 56-63 feed combos 0-7 and &HC2-&HC5
        ' (194-197) feed combos 8-11. The press list alternates short (0) and long (1) from combo to
        ' combo, and the defaults differ per slot: keep the arguments with their slot when reordering.
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_0, giSETMOMDE_ADDR_START + 56, 0, 0, 0, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_1, giSETMOMDE_ADDR_START + 57, 1, 4, 4, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_2, giSETMOMDE_ADDR_START + 58, 0, 0, 0, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_3, giSETMOMDE_ADDR_START + 59, 1, 5, 5, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_4, giSETMOMDE_ADDR_START + 60, 0, 2, 2, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_5, giSETMOMDE_ADDR_START + 61, 1, 3, 3, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_6, giSETMOMDE_ADDR_START + 62, 0, 2, 2, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_7, giSETMOMDE_ADDR_START + 63, 1, 3, 3, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_8, giSETMOMDE_ADDR_START + &HC2, 0, 2, 2, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_9, giSETMOMDE_ADDR_START + &HC3, 1, 3, 3, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_10, giSETMOMDE_ADDR_START + &HC4, 0, 2, 2, autoOpenAdjMode)
        KeyBoardShowKey(frmKeyBoard.cboKeyBoard_11, giSETMOMDE_ADDR_START + &HC5, 1, 3, 3, autoOpenAdjMode)


        ' This balances the ProgramOptMask_Inc at the top; this is the function's only return.
        ProgramOptMask_Dec()
        Return True
    End Function

    ''' <summary>
    ''' Shows one key's stored function in its combo. Only the upper bound is checked: an index at or
    ''' past the item count falls back to 0. Index 0, whether returned or forced, clears the stored
    ''' byte to 0 unless AutoOpenAdjMode reads True; with it set, the byte stays as it was while the
    ''' combo shows item 0.
    ''' </summary>
    Private Sub KeyBoardShowKey(ByVal cbo As ComboBox, ByVal address As Integer, ByVal iShortLong As Integer, ByVal iDefDat As Integer, ByVal iDefIndex As Integer, ByVal autoOpenAdjMode As String)
        Dim keyIndex As Integer = KeyDatToIndex(iShortLong, gbytMcuFlash(address), address, iDefDat, iDefIndex)
        If keyIndex >= cbo.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                gbytMcuFlash(address) = 0
            End If
        End If
        cbo.SelectedIndex = keyIndex
    End Sub

    ''' <summary>
    ''' Hides the six key panels; KeyBoardFetchConfig then shows the ones the model has.
    ''' </summary>
    Public Function KeyBoardHideGrb() As Boolean
        frmKeyBoard.grbKeyBoard_0.Visible = False
        frmKeyBoard.grbKeyBoard_1.Visible = False
        frmKeyBoard.grbKeyBoard_2.Visible = False
        frmKeyBoard.grbKeyBoard_3.Visible = False
        frmKeyBoard.grbKeyBoard_4.Visible = False
        frmKeyBoard.grbKeyBoard_5.Visible = False
        Return True
    End Function

End Module
