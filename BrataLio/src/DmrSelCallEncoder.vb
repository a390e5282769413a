' Shows and edits a DMR selective-call encoder block of the gbytMcuFlash image through
' frmDmrSelCallEnc. Settings bytes at SelCallBaseOffset+480..483 are clamped and shown as combo
' indices. Digit strings sit in 8-byte slots as packed nibbles, first digit in the low nibble,
' with a nibble of F ending the string. InitializeForm fills the combo lists before applying
' stored settings; RefreshFromMirror repeats only the settings step, and only once initialization
' has succeeded.
Option Compare Text

Module DmrSelCallEncoder

    Public Const DMR_SELCALL_BOT As Integer = 0
    Public Const DMR_SELCALL_EOT As Integer = 1
    Public Const DMR_SELCALL_ID As Integer = 2
    Public Const DMR_SELCALL_STUN As Integer = 3
    Public Const DMR_SELCALL_ACTIVE As Integer = 4
    ''' <summary>
    ''' List entries use sorts 8 through 23, sixteen slots of 8 bytes each, starting at base+896.
    ''' </summary>
    Public Const DMR_SELCALL_LIST_FIR As Integer = 8

    Friend SelCallBaseOffset As Integer = &H84000
    Friend SelCallLimitOffset As Integer = &H84FFF

    ''' <summary>
    ''' Set only when InitializeForm reaches its success path; RefreshFromMirror does nothing until
    ''' then.
    ''' </summary>
    Friend SelCallInitialized As Boolean = False

    Public Function InitializeForm() As Boolean

        On Error GoTo HandleError

        Call FrmDisableOnOpOtherForm(frmDmrSelCallEnc)
        frmDmrSelCallEnc.SuspendLayout()

        ' Each ProgramOptMask_Inc here is paired with a ProgramOptMask_Dec, on the error path too.
        Call ProgramOptMask_Inc()

        ' Order matters: ApplyStoredSettings sets SelectedIndex, which needs the combo items added
        ' here first.
        Call LocalizeAndFillControls()
        Call ApplyStoredSettings()

        Call ProgramOptMask_Dec()

        frmDmrSelCallEnc.ResumeLayout(True)
        Call ApplyFormScale(frmDmrSelCallEnc, 3)
        Call FrmEnableOnOpOtherForm(frmDmrSelCallEnc)

        SelCallInitialized = True
        Return True

' The error path undoes the same layout, mask and enable steps as the success path, but leaves
' SelCallInitialized False and returns False.
HandleError:
        Call ProgramOptMask_Dec()

        frmDmrSelCallEnc.ResumeLayout(True)
        Call ApplyFormScale(frmDmrSelCallEnc, 3)
        Call FrmEnableOnOpOtherForm(frmDmrSelCallEnc)
        Call ShowErr("modDmrSelCallEnc->DmrSelCallEncInitOp  261001_091324")
        Return (False)

    End Function

    Public Function ApplyStoredSettings() As Boolean

        Call ProgramOptMask_Inc()

        ' Values above 250 would fall outside the 251 items (0..250), so they are reset to 30 in
        ' the image itself; index 30 shows "600".
        If gbytMcuFlash(SelCallBaseOffset + 481) > 250 Then
            gbytMcuFlash(SelCallBaseOffset + 481) = 30
        End If
        frmDmrSelCallEnc.cboDmrSelCallEnc_0.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 481)

        ' The stored byte runs 10..250 and the index is byte-10, so byte 10 gives index 0 ("100")
        ' and byte 250 gives index 240 ("2500"); out-of-range bytes are rewritten to 10.
        If gbytMcuFlash(SelCallBaseOffset + 482) < 10 Then
            gbytMcuFlash(SelCallBaseOffset + 482) = 10
        End If
        If gbytMcuFlash(SelCallBaseOffset + 482) > 250 Then
            gbytMcuFlash(SelCallBaseOffset + 482) = 10
        End If
        frmDmrSelCallEnc.cboDmrSelCallEnc_1.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 482) - 10

        ' Same scheme with a floor of 4: byte 4 gives index 0, shown as "40".
        If gbytMcuFlash(SelCallBaseOffset + 483) < 4 Then
            gbytMcuFlash(SelCallBaseOffset + 483) = 4
        End If
        If gbytMcuFlash(SelCallBaseOffset + 483) > 250 Then
            gbytMcuFlash(SelCallBaseOffset + 483) = 4
        End If
        frmDmrSelCallEnc.cboDmrSelCallEnc_2.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 483) - 4

        frmDmrSelCallEnc.txtDmrSelCallEnc_0.Text = BuildDigitString(DMR_SELCALL_BOT)
        frmDmrSelCallEnc.txtDmrSelCallEnc_1.Text = BuildDigitString(DMR_SELCALL_EOT)

        ' Any nonzero byte counts as enabled.
        If gbytMcuFlash(SelCallBaseOffset + 480) <> 0 Then
            frmDmrSelCallEnc.chkDmrSelCallEnc_0.Checked = True
        Else
            frmDmrSelCallEnc.chkDmrSelCallEnc_0.Checked = False
        End If

        Call ProgramOptMask_Dec()

        Return (True)

    End Function

    Public Function LocalizeAndFillControls() As Boolean

        Dim clsC As Control
        Dim ii As Integer

        ' Only direct children of the form are in Controls, so a combo inside a container would
        ' not get BeginUpdate/EndUpdate.
        For Each clsC In frmDmrSelCallEnc.Controls
            If TypeOf clsC Is ComboBox Then
                CType(clsC, ComboBox).BeginUpdate()
            End If
        Next

        frmDmrSelCallEnc.Text = mstrSoftFace(1847)
        frmDmrSelCallEnc.lblDmrSelCallEnc_0.Text = mstrSoftFace(1248)
        frmDmrSelCallEnc.lblDmrSelCallEnc_1.Text = mstrSoftFace(1249)
        frmDmrSelCallEnc.lblDmrSelCallEnc_2.Text = mstrSoftFace(1250)
        frmDmrSelCallEnc.lblDmrSelCallEnc_3.Text = mstrSoftFace(1251)
        frmDmrSelCallEnc.lblDmrSelCallEnc_4.Text = mstrSoftFace(1252)
        frmDmrSelCallEnc.chkDmrSelCallEnc_0.Text = mstrSoftFace(1253)

        frmDmrSelCallEnc.cboDmrSelCallEnc_0.Items.Clear()
        ' 251 items, so item index equals the stored byte; the other two lists hold 241 and 247
        ' items, offset by 10 and 4.
        For ii = 0 To 250
            frmDmrSelCallEnc.cboDmrSelCallEnc_0.Items.Add(CStr(ii * 20))
        Next
        frmDmrSelCallEnc.cboDmrSelCallEnc_1.Items.Clear()
        For ii = 10 To 250
            frmDmrSelCallEnc.cboDmrSelCallEnc_1.Items.Add(CStr(ii * 10))
        Next
        frmDmrSelCallEnc.cboDmrSelCallEnc_2.Items.Clear()
        For ii = 4 To 250
            frmDmrSelCallEnc.cboDmrSelCallEnc_2.Items.Add(CStr(ii * 10))
        Next

        For Each clsC In frmDmrSelCallEnc.Controls
            If TypeOf clsC Is ComboBox Then
                CType(clsC, ComboBox).EndUpdate()
            End If
        Next

        Return (True)

    End Function

    '***************************************************************************************
    Public Function BuildDigitString(iSort As Integer) As String

        Dim iAddr As Integer, iHn As Integer
        Dim strO As String, bVl As Byte
        Dim ii As Integer

        iAddr = GetSlotOffset(iSort)

        strO = ""

        ' Reads at most 8 bytes (16 digits). For example, bytes 21 F3 give "1", "2", then "3",
        ' then stop on the F high nibble, giving "123".
        For ii = 0 To 7
            bVl = gbytMcuFlash(iAddr + ii)
            iHn = bVl And &HF

            If iHn = &HF Then Exit For
            strO = strO & ToHexDigit(iHn)
            ' Checks the high nibble before appending it, so a terminator in the high half ends
            ' the string after the low digit.
            If (bVl And &HF0) = &HF0 Then Exit For

            strO = strO & ToHexDigit((bVl >> 4) And &HF)

        Next

        Return (strO)

    End Function

    '***************************************************************************************
    Public Function StoreDigitString(iSort As Integer, strI As String) As Boolean

        Dim iAddr As Integer, bVl As Byte
        Dim ii As Integer

        iAddr = GetSlotOffset(iSort)

        ' Clearing the slot to FF first means every nibble not written below reads back as the
        ' terminator.
        For ii = 0 To 7
            gbytMcuFlash(iAddr + ii) = &HFF
        Next

        ' Longer input is cut to the 16 digits the 8 bytes can hold; a full 16-digit string leaves
        ' no terminator, and BuildDigitString then stops at its 8-byte limit.
        If Len(strI) >= 16 Then
            strI = Mid$(strI, 1, 16)
        End If
        If Len(strI) >= 1 Then
            For ii = 0 To Len(strI) - 1
                bVl = FromHexDigit(Mid$(strI, ii + 1, 1))
                ' F, '#' or any unrecognised character ends the string, leaving the rest of the
                ' slot as FF.
                If bVl = &HF Then Exit For
                ' Odd positions go into the high nibble. "123" gives byte0 = F1 then 21, and byte1
                ' = F3, which BuildDigitString reads back as "123".
                If ii And 1 Then
                    gbytMcuFlash(iAddr + (ii >> 1)) = gbytMcuFlash(iAddr + (ii >> 1)) And &HF
                    gbytMcuFlash(iAddr + (ii >> 1)) = gbytMcuFlash(iAddr + (ii >> 1)) Or (bVl << 4)
                Else
                    gbytMcuFlash(iAddr + (ii >> 1)) = gbytMcuFlash(iAddr + (ii >> 1)) And &HF0
                    gbytMcuFlash(iAddr + (ii >> 1)) = gbytMcuFlash(iAddr + (ii >> 1)) Or bVl
                End If
            Next
        End If

        Return (True)

    End Function

    Public Function GetSlotOffset(iSort As Integer) As Integer

        Select Case iSort
            Case DMR_SELCALL_BOT
                ' &H370 is 880, the same offset the Case Else branch returns for unknown sorts;
                ' EOT follows at 888.
                GetSlotOffset = SelCallBaseOffset + &H370
            Case DMR_SELCALL_EOT
                GetSlotOffset = SelCallBaseOffset + 888
            Case DMR_SELCALL_ID
                ' ID, STUN and ACTIVE take consecutive 8-byte slots just after the settings bytes
                ' at 480..483.
                GetSlotOffset = SelCallBaseOffset + 488
            Case DMR_SELCALL_STUN
                GetSlotOffset = SelCallBaseOffset + 496
            Case DMR_SELCALL_ACTIVE
                GetSlotOffset = SelCallBaseOffset + 504
            Case DMR_SELCALL_LIST_FIR To DMR_SELCALL_LIST_FIR + 15
                ' Sort 8 maps to base+896 and sort 23 to base+1016, so the list ends at base+1023.
                GetSlotOffset = (SelCallBaseOffset + 896) + ((iSort - DMR_SELCALL_LIST_FIR) * 8)
            Case Else
                GetSlotOffset = SelCallBaseOffset + 880
        End Select

    End Function

    '***************************************************************************************
    Public Function ToHexDigit(iCode As Integer) As String

        Select Case iCode
            Case 0 To 9
                ToHexDigit = CStr(iCode)
            Case 10
                ToHexDigit = "A"
            Case 11
                ToHexDigit = "B"
            Case 12
                ToHexDigit = "C"
            Case 13
                ToHexDigit = "D"
            Case 14
                ToHexDigit = "E"
            Case Else
                ' Only 15 reaches this branch, and BuildDigitString stops before passing it.
                ToHexDigit = ""
        End Select

    End Function

    '***************************************************************************************
    Public Function FromHexDigit(strI As String) As Integer

        ' Option Compare Text makes these string cases match without regard to letter case.
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                FromHexDigit = CInt(strI)
            Case "A", "a"
                FromHexDigit = 10
            Case "B", "b"
                FromHexDigit = 11
            Case "C", "c"
                FromHexDigit = 12
            Case "D", "d"
                FromHexDigit = 13
            ' '*' is stored as nibble E, and ToHexDigit reads it back as "E", not "*".
            Case "E", "e", "*"
                FromHexDigit = 14
            Case "F", "f", "#"
                FromHexDigit = 15
            Case Else
                FromHexDigit = 15
        End Select

    End Function

    '***************************************************************************************
    Friend Sub RefreshFromMirror()

        On Error GoTo HandleError

        ' Refreshes only when ModeGate.ExtFuncEnabled is set and the form has been initialized;
        ' otherwise the call is a no-op.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        If SelCallInitialized = False Then Exit Sub

        Call ApplyStoredSettings()
        Exit Sub

HandleError:
        Call ShowErr("modDmrSelCallEnc->DmrSelCallEnc_RefreshFromMirror  261001_091331")

    End Sub

End Module
