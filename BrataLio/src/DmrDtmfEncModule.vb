' Shows and edits the encode settings held in gbytMcuFlash and converts the 16-byte code strings
' stored from offset 384 of the shared base. Initialize builds the combo lists before
' LoadSettingsToControls selects from them, and LoadSettingsToControls clamps bad bytes in the
' buffer itself. ReadCodeString and WriteCodeString turn a slot into text and back through
' CodeToText and TextToCode, and the decode and table modules call them too. Option Compare Text
' makes the string Select Case in TextToCode case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Module DmrDtmfEncModule
    ''' <summary>
    ''' Slot numbers for ReadCodeString and WriteCodeString: slot n lives at base + 384 + n*16, and
    ''' the table's list starts at slot 8.
    ''' </summary>
    Public Const DMR_DTMF_BOT As Integer = 0
    Public Const DMR_DTMF_EOT As Integer = 1
    Public Const DMR_DTMF_ID As Integer = 2
    Public Const DMR_DTMF_STUN As Integer = 3
    Public Const DMR_DTMF_ACTIVE As Integer = 4
    Public Const DMR_DTMF_LIST_FIR As Integer = 8
    ''' <summary>
    ''' Equal to DmrDtmfDecBase, so both modules read and write one region.
    ''' </summary>
    Friend DmrDtmfEncBase As Integer = &H84000
    Friend DmrDtmfEncMemoryEnd As Integer = &H84FFF
    Friend DmrDtmfEncInitialized As Boolean = False

    Public Function Initialize() As Boolean
        On Error GoTo PROC_ERR

        FrmDisableOnOpOtherForm(frmDmrDtmfEnc)
        frmDmrDtmfEnc.SuspendLayout()
        ProgramOptMask_Inc()
        ' List items must exist before LoadSettingsToControls assigns SelectedIndex.
        InitializeControls()
        LoadSettingsToControls()
        ProgramOptMask_Dec()

        frmDmrDtmfEnc.ResumeLayout(True)
        ApplyFormScale(frmDmrDtmfEnc, 3)
        FrmEnableOnOpOtherForm(frmDmrDtmfEnc)
        DmrDtmfEncInitialized = True

        Return True

' The failure path undoes the setup and leaves DmrDtmfEncInitialized False.
PROC_ERR:
        ProgramOptMask_Dec()
        frmDmrDtmfEnc.ResumeLayout(True)
        ApplyFormScale(frmDmrDtmfEnc, 3)
        FrmEnableOnOpOtherForm(frmDmrDtmfEnc)
        ShowErr("modDmrDtmfEnc->DmrDtmfEncInitOp  261001_110742")
        Return False

    End Function

    Public Function LoadSettingsToControls() As Boolean
        ProgramOptMask_Inc()

        ' Offset 79 maps directly to indexes 0 to 250, each showing value*20; a stored 255 is
        ' replaced by 30, which shows as 600.
        If gbytMcuFlash(DmrDtmfEncBase + 79) > 250 Then gbytMcuFlash(DmrDtmfEncBase + 79) = 30
        frmDmrDtmfEnc.cboDmrDtmfEnc_0.SelectedIndex = gbytMcuFlash(DmrDtmfEncBase + 79)

        ' cboDmrDtmfEnc_1
        If gbytMcuFlash(DmrDtmfEncBase + 80) < 10 Then gbytMcuFlash(DmrDtmfEncBase + 80) = 10
        ' Offset 80 must be 10 to 250, and values outside that range reset to 10; the list starts
        ' at 10, so the index is value - 10, e.g. a stored 25 selects index 15, which shows 250.
        If gbytMcuFlash(DmrDtmfEncBase + 80) > 250 Then gbytMcuFlash(DmrDtmfEncBase + 80) = 10
        frmDmrDtmfEnc.cboDmrDtmfEnc_1.SelectedIndex = gbytMcuFlash(DmrDtmfEncBase + 80) - 10

        ' cboDmrDtmfEnc_2
        If gbytMcuFlash(DmrDtmfEncBase + 81) < 4 Then gbytMcuFlash(DmrDtmfEncBase + 81) = 4
        ' Offset 81 likewise takes 4 to 250 with index value - 4; a stored 4 selects index 0,
        ' which shows 40.
        If gbytMcuFlash(DmrDtmfEncBase + 81) > 250 Then gbytMcuFlash(DmrDtmfEncBase + 81) = 4
        frmDmrDtmfEnc.cboDmrDtmfEnc_2.SelectedIndex = gbytMcuFlash(DmrDtmfEncBase + 81) - 4

        ' txtDmrDtmfEnc_0
        frmDmrDtmfEnc.txtDmrDtmfEnc_0.Text = ReadCodeString(DMR_DTMF_BOT)
        frmDmrDtmfEnc.txtDmrDtmfEnc_1.Text = ReadCodeString(DMR_DTMF_EOT)

        ' chkDmrDtmfEnc_0
        If gbytMcuFlash(DmrDtmfEncBase + 78) <> 0 Then
            ' Offset 78 is read as a flag: any nonzero value checks the box, and unlike the decode
            ' module the byte is not rewritten.
            frmDmrDtmfEnc.chkDmrDtmfEnc_0.Checked = True
        Else
            frmDmrDtmfEnc.chkDmrDtmfEnc_0.Checked = False
        End If

        ProgramOptMask_Dec()

        Return True

    End Function

    ''' <summary>
    ''' These lists hold 251, 241 and 247 items, matching the ranges LoadSettingsToControls clamps
    ''' to, so every clamped value has an item.
    ''' </summary>
    Public Function InitializeControls() As Boolean
        Dim Ctl As Control

        For Each Ctl In frmDmrDtmfEnc.Controls
            If TypeOf Ctl Is ComboBox Then
                CType(Ctl, ComboBox).BeginUpdate()
            End If
        Next

        'Form
        frmDmrDtmfEnc.Text = mstrSoftFace(1247)

        'Others
        frmDmrDtmfEnc.lblDmrDtmfEnc_0.Text = mstrSoftFace(1248)
        frmDmrDtmfEnc.lblDmrDtmfEnc_1.Text = mstrSoftFace(1249)
        frmDmrDtmfEnc.lblDmrDtmfEnc_2.Text = mstrSoftFace(1250)
        frmDmrDtmfEnc.lblDmrDtmfEnc_3.Text = mstrSoftFace(1251)
        frmDmrDtmfEnc.lblDmrDtmfEnc_4.Text = mstrSoftFace(1252)
        frmDmrDtmfEnc.chkDmrDtmfEnc_0.Text = mstrSoftFace(1253)

        ' cboDmrDtmfEnc_0
        frmDmrDtmfEnc.cboDmrDtmfEnc_0.Items.Clear()
        For X As Integer = 0 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_0.Items.Add(CStr(X * 20))
        Next X

        ' cboDmrDtmfEnc_1
        frmDmrDtmfEnc.cboDmrDtmfEnc_1.Items.Clear()
        For X As Integer = 10 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_1.Items.Add(CStr(X * 10))
        Next X

        ' cboDmrDtmfEnc_2
        frmDmrDtmfEnc.cboDmrDtmfEnc_2.Items.Clear()
        For X As Integer = 4 To 250
            frmDmrDtmfEnc.cboDmrDtmfEnc_2.Items.Add(CStr(X * 10))
        Next X

        For Each Ctl2 As Control In frmDmrDtmfEnc.Controls
            If TypeOf Ctl2 Is ComboBox Then
                CType(Ctl2, ComboBox).EndUpdate()
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Builds text from the 16 bytes of slot iSort, e.g. slot 2 starts at base + 416; bytes
    ''' CodeToText does not know, such as the &amp;HFF filler, add nothing, so a short code reads
    ''' back without padding.
    ''' </summary>
    Public Function ReadCodeString(iSort As Integer) As String
        Dim Tout As String
        Dim Ofs As Integer

        Ofs = DmrDtmfEncBase + 384 + (iSort - DMR_DTMF_BOT) * 16

        Tout = ""
        For X As Integer = 0 To 15
            Tout += CodeToText(gbytMcuFlash(Ofs + X))
        Next X

        Return Tout
    End Function

    ''' <summary>
    ''' All 16 bytes are set to &amp;HFF first so a shorter string leaves no old characters behind;
    ''' then up to 16 characters are stored, extra ones are dropped and unknown ones become
    ''' &amp;HFF.
    ''' </summary>
    Public Function WriteCodeString(iSort As Integer, strI As String) As Boolean
        Dim Ofs As Integer

        Ofs = DmrDtmfEncBase + 384 + (iSort - DMR_DTMF_BOT) * 16

        For X As Integer = 0 To 15
            gbytMcuFlash(Ofs + X) = &HFF
        Next X

        If Len(strI) >= 1 Then
            For X As Integer = 0 To Len(strI) - 1
                If X > 15 Then Exit For
                gbytMcuFlash(Ofs + X) = CByte(TextToCode(Mid(strI, X + 1, 1)))
            Next X
        End If

        Return True

    End Function

    ''' <summary>
    ''' Digits are bytes &amp;H30 to &amp;H39, e.g. &amp;H37 gives 7; both &amp;H2A and &amp;H45
    ''' read as *, and both &amp;H23 and &amp;H46 read as #, so either stored form displays the
    ''' same.
    ''' </summary>
    Public Function CodeToText(iCode As Integer) As String
        Select Case iCode
            Case &H30 To &H39 : Return CStr(iCode - &H30)
            Case &H41 : Return "A"
            Case &H42 : Return "B"
            Case &H43 : Return "C"
            Case &H44 : Return "D"
            Case &H2A, &H45 : Return "*"
            Case &H23, &H46 : Return "#"
            Case &H20 : Return " "
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Reverses CodeToText for one character, but E and F are stored as the * and # bytes, so an
    ''' entered E reads back as *. Anything else, including an empty string, yields &amp;HFF, which
    ''' ReadCodeString later skips.
    ''' </summary>
    Public Function TextToCode(strI As String) As Integer
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Return CInt(strI) + &H30
            Case "A", "a"
                Return &H41
            Case "B", "b"
                Return &H42
            Case "C", "c"
                Return &H43
            Case "D", "d"
                Return &H44
            Case "E", "e", "*"
                Return &H2A
            Case "F", "f", "#"
                Return &H23
            Case " "
                Return &H20
            Case Else
                Return &HFF
        End Select
    End Function

    ''' <summary>
    ''' Reloads the controls after the buffer changes; does nothing until Initialize has succeeded
    ''' or while ModeGate.ExtFuncEnabled is False.
    ''' </summary>
    Friend Sub RefreshFromMirror()
        On Error GoTo PROC_ERR

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not DmrDtmfEncInitialized Then Exit Sub

        LoadSettingsToControls()

        Return

PROC_ERR:
        ShowErr("modDmrDtmfEnc->DmrDtmfEnc_RefreshFromMirror  261001_110749")
    End Sub

End Module
