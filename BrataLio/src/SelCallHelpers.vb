' Builds and loads the selective-call encoder form, and provides the routines that read and write
' selective-call digit codes in FlashImage. Each code lives in an 8-byte slot located by
' GetSelCallBaseAddress and holds up to 16 digits, two per byte with the low nibble first, ended
' by the first &HF nibble. GetSelCallHex turns a slot into text through ToHexChar, and
' SetSelCallHex writes text back through ParseHexDigit, so the two round-trip. RunSelCallEncInit
' follows the decoder's order: fill the combo boxes, then set their indexes from the flash bytes.
Option Compare Text
Option Strict Off
Option Explicit On

Module SelCallHelpers
	' Reference for the SELCALL command size
	Public Const SELCALL_BOT As Integer = 0
	Public Const SELCALL_EOT As Integer = 1
	Public Const SELCALL_ID As Integer = 2
	Public Const SELCALL_STUN As Integer = 3
	Public Const SELCALL_ACTIVE As Integer = 4
	''' <summary>
	''' The 16 list slots are selected with values 8 to 23; values 5 to 7 have no slot of their own.
	''' </summary>
	Public Const SELCALL_LIST_FIR As Integer = 8

	' ---------------------------------------------------------------------------------------------
    ' Module Name: .Bas code Module
    '			- Selective Call for TFI Firmware encoding control commands.
    ' ---------------------------------------------------------------------------------------------

    ' DESCRIPTION:
    '   Configure attributes related to the Selective Call
    Function RunSelCallEncInit() As Boolean
        On Error GoTo LblInitErr

        If ChannelParameters.ModelCode = "DMR0" Then Return True

        frmSelCallEnc.SuspendLayout()

        MultiMain.IncrementOptMask()

        PopulateEncodeForm()

        LoadEncodeSettings()

        MultiMain.DecrementOptMask()
        frmSelCallEnc.ResumeLayout(True)

        Return (True)

LblInitErr: ' Error Handler
        MultiMain.DecrementOptMask()
        frmSelCallEnc.ResumeLayout(True)
        ErrorHint.ShowErrorHint("modSelCallEnc->SelCallEncInitOp")
        Return (False)

    End Function

    ' DESCRIPTION:
    '   Configures attributes related to Selective Call
    Function LoadEncodeSettings() As Boolean

        MultiMain.IncrementOptMask()

        ' cboSelCallEnc_0 lists i*20 for i = 0 to 250, so the byte is the index; a byte above 250
        ' is replaced by 30, which shows "600".
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E1) > &HFA Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E1) = 30
        frmSelCallEnc.cboSelCallEnc_0.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E1)

        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E2) < &HA Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E2) = 10
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E2) > &HFA Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E2) = 10
        ' This list starts at byte value 10, so the index is the byte minus 10, and values outside
        ' 10 to 250 become 10 (index 0, "100"). A stored 25 gives index 15 and the text "250".
        frmSelCallEnc.cboSelCallEnc_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E2) - 10

        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E3) < &H4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E3) = 4
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E3) > &HFA Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E3) = 4
        ' Same scheme with a floor of 4: byte 4 gives index 0 ("40"), and out-of-range values
        ' reset to 4.
        frmSelCallEnc.cboSelCallEnc_2.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E3) - 4

        frmSelCallEnc.txtSelCallEnc_0.Text = GetSelCallHex(SELCALL_BOT)

        frmSelCallEnc.txtSelCallEnc_1.Text = GetSelCallHex(SELCALL_EOT)

        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E0) <> 0 Then
            frmSelCallEnc.chkSelCallEnc_0.Checked = True
        Else
            frmSelCallEnc.chkSelCallEnc_0.Checked = False
        End If

        MultiMain.DecrementOptMask()

        Return (True)

    End Function

    ' DESCRIPTION:
    '   Initialize Selective Call Combobox
    Function PopulateEncodeForm() As Boolean
        Dim iIdx As Integer
        Dim CtlInst As Control

        ' Adds items to the combo boxes
        For Each CtlInst In frmSelCallEnc.Controls
            If TypeOf CtlInst Is ComboBox Then CType(CtlInst, ComboBox).BeginUpdate()
        Next CtlInst

        ' Control bar Labels
        frmSelCallEnc.Text = StringTable.Texts(1847)

        frmSelCallEnc.lblSelCallEnc_0.Text = StringTable.Texts(1248)
        frmSelCallEnc.lblSelCallEnc_1.Text = StringTable.Texts(1249)
        frmSelCallEnc.lblSelCallEnc_2.Text = StringTable.Texts(1250)
        frmSelCallEnc.lblSelCallEnc_3.Text = StringTable.Texts(1251)
        frmSelCallEnc.lblSelCallEnc_4.Text = StringTable.Texts(1252)

        frmSelCallEnc.chkSelCallEnc_0.Text = StringTable.Texts(1253)

        frmSelCallEnc.cboSelCallEnc_0.Items.Clear()
        For iIdx = 0 To 250
            frmSelCallEnc.cboSelCallEnc_0.Items.Add(CStr(iIdx * 20))
        Next iIdx

        frmSelCallEnc.cboSelCallEnc_1.Items.Clear()
        For iIdx = 10 To 250
            frmSelCallEnc.cboSelCallEnc_1.Items.Add(CStr(iIdx * 10))
        Next iIdx

        frmSelCallEnc.cboSelCallEnc_2.Items.Clear()
        For iIdx = 4 To 250
            frmSelCallEnc.cboSelCallEnc_2.Items.Add(CStr(iIdx * 10))
        Next iIdx

        For Each CtlInst In frmSelCallEnc.Controls
            If TypeOf CtlInst Is ComboBox Then CType(CtlInst, ComboBox).EndUpdate()
        Next CtlInst

        Return (True)

    End Function

    ''' <summary>
    ''' Reads the slot byte by byte, emitting the low nibble and then the high nibble, and stops at
    ''' the first nibble equal to &amp;HF; a slot with no terminator yields 16 characters. Example:
    ''' bytes &amp;H21, &amp;HF3 give "1", "12", "123", then stop on the high F.
    ''' </summary>
    Function GetSelCallHex(ByVal iSort As Integer) As String
        Dim bCode As Byte
        Dim iLine As Integer
        Dim iAdr As Integer
        Dim strWordR As String

        iAdr = GetSelCallBaseAddress(iSort)

        strWordR = ""
        For iLine = 0 To 7
            bCode = SoftAdjModule.FlashImage(iAdr + iLine)

            ' Finished als the 4 bist are in F
            If (bCode And &HF) = &HF Then Exit For

            strWordR = strWordR & ToHexChar(bCode And &HF)

            If (bCode And &HF0) = &HF0 Then Exit For

            strWordR = strWordR & ToHexChar((bCode >> 4) And &HF)

        Next iLine

        Return (strWordR)

    End Function

    ' DESCRIPTION:
    '   Conversion string to key code.
    Function SetSelCallHex(ByVal iSort As Integer, ByVal strI As String) As Boolean
        Dim bAdr As Integer
        Dim iLine As Integer
        Dim bCode As Byte

        bAdr = GetSelCallBaseAddress(iSort)

        ' 16 numbers, turned into 8 bytes. When longer cutten
        For iLine = 0 To 7
            ' Pre-filling with &HFF makes every nibble not written below read back as &HF, which
            ' ends GetSelCallHex; an empty string therefore stores an empty code.
            SoftAdjModule.FlashImage(bAdr + iLine) = &HFF
        Next iLine

        If Len(strI) >= (16) Then
            strI = Mid(strI, 1, 16)
        End If

        If Len(strI) >= (1) Then
            For iLine = 0 To Len(strI) - 1
                bCode = CByte(ParseHexDigit(Mid(strI, iLine + 1, 1)))
                ' An F, a "#" or any character ParseHexDigit does not recognise ends the code
                ' here, leaving the rest of the slot as &HFF.
                If bCode = &HF Then
                    ' Bereich ende
                    Exit For
                End If

                ' Even positions fill the low nibble and odd positions the high nibble of byte
                ' iLine >> 1, keeping the other half. For "123", byte 0 goes &HFF to &HF1 to &H21
                ' and byte 1 goes &HFF to &HF3.
                If iLine And &H1 Then
                    SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) = SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) And &HF
                    SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) = SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) Or (bCode << 4)
                Else
                    SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) = SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) And &HF0
                    SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) = SoftAdjModule.FlashImage(bAdr + (iLine >> 1)) Or bCode
                End If
            Next iLine
        End If

        Return (True)

    End Function

    ''' <summary>
    ''' Maps a selector to the FlashImage offset of its 8-byte slot: ID, STUN and ACTIVE sit back to
    ''' back from +&amp;H1E8 to +&amp;H1FF, BOT and EOT at +&amp;H370 and +&amp;H378, and the list
    ''' slots follow from +&amp;H380.
    ''' </summary>
    Function GetSelCallBaseAddress(ByVal iSort As Integer) As Integer
        Select Case iSort
            Case SELCALL_BOT
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H370
            Case SELCALL_EOT
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H378
            Case SELCALL_ID
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H1E8
            Case SELCALL_STUN
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H1F0
            Case SELCALL_ACTIVE
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H1F8
            Case SELCALL_LIST_FIR To SELCALL_LIST_FIR + 16 - 1
                ' List entry n = iSort - 8 starts 8*n bytes in: iSort 10 gives +&H390, and the
                ' last, 23, gives +&H3F8.
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H380 + (iSort - SELCALL_LIST_FIR) * 8
            Case Else
                ' Any other selector, including 5 to 7 and negatives, resolves to the BOT slot.
                GetSelCallBaseAddress = ChannelParameters.ConfigFieldN + &H370
        End Select

    End Function

    ''' <summary>
    ''' Digits 0 to 14 map to "0" to "E"; 15 is the terminator and is never passed in from
    ''' GetSelCallHex, and it and any other value give an empty string.
    ''' </summary>
    Function ToHexChar(ByVal iCode As Integer) As String
        Select Case iCode
            Case 0 To 9
                ToHexChar = CStr(iCode)
            Case 10
                ToHexChar = "A"
            Case 11
                ToHexChar = "B"
            Case 12
                ToHexChar = "C"
            Case 13
                ToHexChar = "D"
            Case 14
                ToHexChar = "E"
            Case Else
                ToHexChar = ""
        End Select

    End Function

    ''' <summary>
    ''' Reverses ToHexChar for single characters; "*" also stores as &amp;HE and reads back as "E".
    ''' A "#", an F, or anything else, including multi-character input, yields the &amp;HF
    ''' terminator.
    ''' </summary>
    Function ParseHexDigit(ByVal strI As String) As Integer
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                ParseHexDigit = CInt(strI)
            Case "A", "a"
                ParseHexDigit = &HA
            Case "B", "b"
                ParseHexDigit = &HB
            Case "C", "c"
                ParseHexDigit = &HC
            Case "D", "d"
                ParseHexDigit = &HD
            Case "E", "e", "*"
                ParseHexDigit = &HE
            Case "F", "f", "#"
                ParseHexDigit = &HF
            Case Else
                ParseHexDigit = &HF
        End Select

    End Function

End Module
