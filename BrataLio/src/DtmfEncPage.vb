' Loads the DMR DTMF encoder page from RadioMemory and converts DTMF code strings to and from the
' bytes stored there. Code strings sit in 16-byte slots starting 384 bytes past EncoderBase;
' ReadDtmfEntry and WriteDtmfEntry translate each byte with CodeToSymbol and SymbolToCode, and the
' decoder and table pages use the same pair. As on the decoder page, lists are filled before
' settings load, settings bytes are clamped in memory before being used as indices, and a refresh
' reloads only after successful initialization.
Option Compare Text
Option Strict Off
Option Explicit On

Module DtmfEncPage

    ''' <summary>
    ''' Slot numbers for ReadDtmfEntry and WriteDtmfEntry; slot n starts at EncoderBase + 384 + n *
    ''' 16.
    ''' </summary>
    Public Const DMR_DTMF_BOT As Integer = 0
    Public Const DMR_DTMF_EOT As Integer = 1
    Public Const DMR_DTMF_ID As Integer = 2

    Public Const DMR_DTMF_STUN As Integer = 3
    Public Const DMR_DTMF_ACTIVE As Integer = 4

    ''' <summary>
    ''' First of the sixteen table slots: slot 8 starts at &amp;H84000 + 384 + 128 = &amp;H84200,
    ''' and slot 23, the last, ends at &amp;H842FF.
    ''' </summary>
    Public Const DMR_DTMF_LIST_FIR As Integer = 8

    Friend EncoderBase As Integer = &H84000
    Friend EncoderLimit As Integer = &H84FFF
    Friend EncoderInitialized As Boolean = False

    ''' <summary>
    ''' EncoderInitialized is set only when every step succeeds, which keeps
    ''' RefreshEncoderFromMirror from touching lists that were never filled.
    ''' </summary>
    Function InitializeEncoder() As Boolean
        On Error GoTo DmrDtmfEncInitOp_EXIT

        HexParser.GuiLockSetControl2(frmDmrDtmfEnc)
        frmDmrDtmfEnc.SuspendLayout()
        MultiMainModule.IncrementOptionMask()

        PopulateEncoderLists()
        LoadEncoderSettings()

        MultiMainModule.DecrementOptionMask()
        frmDmrDtmfEnc.ResumeLayout(True)
        HexParser.ApplyFormStyle(frmDmrDtmfEnc, 3)
        HexParser.GuiLockReleaseControl(frmDmrDtmfEnc)

        EncoderInitialized = True

        InitializeEncoder = True
        Exit Function

DmrDtmfEncInitOp_EXIT:
        MultiMainModule.DecrementOptionMask()

        frmDmrDtmfEnc.ResumeLayout(True)
        HexParser.ApplyFormStyle(frmDmrDtmfEnc, 3)
        HexParser.GuiLockReleaseControl(frmDmrDtmfEnc)
        AppLogger.LogError("modDmrDtmfEnc->DmrDtmfEncInitOp  261001_110742")
        InitializeEncoder = False
    End Function

    Function LoadEncoderSettings() As Boolean
        MultiMainModule.IncrementOptionMask()

        'sliding
        If RadioMemory.Bytes(EncoderBase + 79) > 250 Then RadioMemory.Bytes(EncoderBase + 79) = 30
        ' Index equals the byte and the list shows byte * 20, so a stored 30, also the value
        ' substituted for bytes over 250, displays as 600.
        frmDmrDtmfEnc.cboDmrDtmfEnc_0.SelectedIndex = RadioMemory.Bytes(EncoderBase + 79)
        '1 dit time
        If RadioMemory.Bytes(EncoderBase + 80) < 10 Then RadioMemory.Bytes(EncoderBase + 80) = 10
        If RadioMemory.Bytes(EncoderBase + 80) > 250 Then RadioMemory.Bytes(EncoderBase + 80) = 10
        ' Valid bytes are 10 to 250 and anything else becomes 10; the list starts at 10, so a byte
        ' of 25 is index 15 and shows 250.
        frmDmrDtmfEnc.cboDmrDtmfEnc_1.SelectedIndex = RadioMemory.Bytes(EncoderBase + 80) - 10
        '1 dah time
        If RadioMemory.Bytes(EncoderBase + 81) < 4 Then RadioMemory.Bytes(EncoderBase + 81) = 4
        If RadioMemory.Bytes(EncoderBase + 81) > 250 Then RadioMemory.Bytes(EncoderBase + 81) = 4
        ' Same scheme with a floor of 4: a byte of 4 is index 0 and shows 40.
        frmDmrDtmfEnc.cboDmrDtmfEnc_2.SelectedIndex = RadioMemory.Bytes(EncoderBase + 81) - 4

        'cell_xx
        frmDmrDtmfEnc.txtDmrDtmfEnc_0.Text = ReadDtmfEntry(0)
        frmDmrDtmfEnc.txtDmrDtmfEnc_1.Text = ReadDtmfEntry(1)

        'disaudio tx
        If RadioMemory.Bytes(EncoderBase + 78) <> 0 Then
            frmDmrDtmfEnc.chkDmrDtmfEnc_0.Checked = True
        Else
            frmDmrDtmfEnc.chkDmrDtmfEnc_0.Checked = False
        End If

        MultiMainModule.DecrementOptionMask()
        LoadEncoderSettings = True
    End Function

    ''' <summary>
    ''' Item counts must match the clamping in LoadEncoderSettings: 251 items for offset 79, 241 for
    ''' offset 80 and 247 for offset 81.
    ''' </summary>
    Function PopulateEncoderLists() As Boolean
        Dim cCtrl As Control

        For Each cCtrl In frmDmrDtmfEnc.Controls
            If TypeOf cCtrl Is System.Windows.Forms.ComboBox Then CType(cCtrl, System.Windows.Forms.ComboBox).BeginUpdate()
        Next cCtrl

        frmDmrDtmfEnc.Text = ResourceStrings.Texts(1247)

        frmDmrDtmfEnc.lblDmrDtmfEnc_0.Text = ResourceStrings.Texts(1248)
        frmDmrDtmfEnc.lblDmrDtmfEnc_1.Text = ResourceStrings.Texts(1249)
        frmDmrDtmfEnc.lblDmrDtmfEnc_2.Text = ResourceStrings.Texts(1250)
        frmDmrDtmfEnc.lblDmrDtmfEnc_3.Text = ResourceStrings.Texts(1251)
        frmDmrDtmfEnc.lblDmrDtmfEnc_4.Text = ResourceStrings.Texts(1252)
        frmDmrDtmfEnc.chkDmrDtmfEnc_0.Text = ResourceStrings.Texts(1253)

        frmDmrDtmfEnc.cboDmrDtmfEnc_0.Items.Clear()
        Dim i As Integer
        For i = 0 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_0.Items.Add(CStr(i * 20))
        Next i

        frmDmrDtmfEnc.cboDmrDtmfEnc_1.Items.Clear()
        For i = 10 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_1.Items.Add(CStr(i * 10))
        Next i

        frmDmrDtmfEnc.cboDmrDtmfEnc_2.Items.Clear()
        For i = 4 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_2.Items.Add(CStr(i * 10))
        Next i

        For Each cCtrl In frmDmrDtmfEnc.Controls
            If TypeOf cCtrl Is System.Windows.Forms.ComboBox Then CType(cCtrl, System.Windows.Forms.ComboBox).EndUpdate()
        Next cCtrl

        PopulateEncoderLists = True
    End Function

    ''' <summary>
    ''' Bytes CodeToSymbol does not know, including the &amp;HFF fill from WriteDtmfEntry, add
    ''' nothing, so the result can be shorter than 16 characters. iSort is not range-checked.
    ''' </summary>
    Function ReadDtmfEntry(ByVal iSort As Integer) As String
        Dim iBeg As Integer = EncoderBase + 384 + ((iSort - 0) * 16)
        Dim strT As String = ""
        Dim i As Integer
        For i = 0 To 16 - 1
            strT = strT & CodeToSymbol(RadioMemory.Bytes(iBeg + i))
        Next i
        ReadDtmfEntry = strT
    End Function

    Function WriteDtmfEntry(ByVal iSort As Integer, ByVal strI As String) As Boolean
        Dim iBeg As Integer = EncoderBase + 384 + ((iSort - 0) * 16)
        Dim i As Integer
        'init
        For i = 0 To 16 - 1
            RadioMemory.Bytes(iBeg + i) = &HFF
        Next i

        ' An empty string leaves the slot all &HFF. The loop writes Len(strI) bytes with no
        ' clipping, so strI must not exceed 16 characters.
        If Len(strI) >= 1 Then
            For i = 0 To (Len(strI) - 1)
                ' Example: "12e" stores &H31, &H32, &H2A; unrecognised characters store &HFF and
                ' vanish on the next read.
                RadioMemory.Bytes(iBeg + i) = CByte(SymbolToCode(Mid(strI, i + 1, 1)))
            Next i
        End If

        WriteDtmfEntry = True
    End Function

    ''' <summary>
    ''' Both &amp;H45 and &amp;H2A read back as "*", and both &amp;H46 and &amp;H23 as "#", while
    ''' SymbolToCode writes only &amp;H2A and &amp;H23.
    ''' </summary>
    Function CodeToSymbol(ByVal iCode As Integer) As String
        Dim strText As String = ""
        Select Case iCode
            Case &H30, &H31, &H32, &H33, &H34, &H35, &H36, &H37, &H38, &H39
                ' Digit codes map by subtraction: &H37 gives "7".
                strText = CStr(iCode - &H30)
            Case &H41 '"A"
                strText = "A"
            Case &H42 '"B"
                strText = "B"
            Case &H43 '"C"
                strText = "C"
            Case &H44 '"D"
                strText = "D"
            Case &H45, &H2A '"E", "*"
                strText = "*"
            Case &H46, &H23 '"F", "#"
                strText = "#"
            Case &H20 '" "
                strText = " "
            Case Else
                strText = ""
        End Select

        CodeToSymbol = strText
    End Function

    ''' <summary>
    ''' Inverse of CodeToSymbol for one character; Option Compare Text makes matching
    ''' case-insensitive, E stands for "*" and F for "#", and anything else returns &amp;HFF, the
    ''' empty-slot filler.
    ''' </summary>
    Function SymbolToCode(ByVal strI As String) As Integer
        Dim iCode As Integer
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                iCode = CInt(strI) + &H30
            Case "A", "a"
                iCode = &H41
            Case "B", "b"
                iCode = &H42
            Case "C", "c"
                iCode = &H43
            Case "D", "d"
                iCode = &H44
            Case "E", "e", "*"
                iCode = &H2A
            Case "F", "f", "#"
                iCode = &H23
            Case " "
                iCode = &H20
            Case Else
                iCode = &HFF
        End Select
        SymbolToCode = iCode
    End Function

    ''' <summary>
    ''' Skipped until the page is initialised, since LoadEncoderSettings sets SelectedIndex on lists
    ''' only PopulateEncoderLists fills.
    ''' </summary>
    Friend Sub RefreshEncoderFromMirror()
        On Error GoTo DmrDtmfEnc_RefreshFromMirror_EXIT

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not EncoderInitialized Then Exit Sub

        LoadEncoderSettings()
        Exit Sub

DmrDtmfEnc_RefreshFromMirror_EXIT:
        AppLogger.LogError("modDmrDtmfEnc->DmrDtmfEnc_RefreshFromMirror  261001_110749")
    End Sub
End Module
