' Loads and shows the selective-call encode settings, and converts the hex-like selective-call
' codes between text and packed nibbles in gbytMcuFlash. SelCallEncInitOp fills the form's lists
' through SelCallEncShowFace before SelCallEncFetchConfig selects entries by index. Each code kind
' maps, through SelCallStrSortToAddr, to an 8-byte field holding up to 16 digits, packed low
' nibble first. A nibble of F ends a code. SelCallCodeToStr and SelCallStrToCode read and write
' that field using the single-digit converters.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module modSelCallEnc

    ''' <summary>
    ''' These sort values are passed to SelCallStrSortToAddr. Values 0 to 4 name fixed codes, and
    ''' SELCALL_LIST_FIR through SELCALL_LIST_FIR + 15 are 16 list slots.
    ''' </summary>
    Public Const SELCALL_BOT As Integer = 0
    Public Const SELCALL_EOT As Integer = 1
    Public Const SELCALL_ID As Integer = 2
    Public Const SELCALL_STUN As Integer = 3
    Public Const SELCALL_ACTIVE As Integer = 4

    Public Const SELCALL_LIST_FIR As Integer = 8
    '============================================================================
    Public Function SelCallEncInitOp() As Boolean

        ' On error the mask is lowered, ShowErr reports the location and False is returned.
        On Error GoTo ErrorProcess

        ProgramOptMask_Inc()

        ' The lists must be filled before SelCallEncFetchConfig sets SelectedIndex on them.
        Call SelCallEncShowFace()
        Call SelCallEncFetchConfig()

        ProgramOptMask_Dec()
        SelCallEncInitOp = True
        Exit Function
ErrorProcess:

        ProgramOptMask_Dec()
        Call ShowErr("modSelCallEnc->SelCallEncInitOp")
        SelCallEncInitOp = False
        Exit Function

    End Function

    '============================================================================
    Public Function SelCallEncFetchConfig() As Boolean

        ProgramOptMask_Inc()

        ' The combo index equals the byte, and the entry shows the byte times 20, so 30 shows
        ' "600". Bytes above 250 are reset to 30 in the buffer.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 481) > 250 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 481) = 30
        End If

        frmSelCallEnc.cboSelCallEnc_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 481)

        ' This list starts at 10, so the index is the byte minus 10. Bytes below 10 or above 250
        ' are reset to 10, which selects index 0, shown as "100". A byte of 25 selects index 15,
        ' shown as "250".
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 482) < 10 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 482) = 10
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 482) > 250 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 482) = 10
        End If

        frmSelCallEnc.cboSelCallEnc_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 482) - 10

        ' The same scheme is used with base 4: the index is the byte minus 4, and an invalid byte
        ' becomes 4, which shows "40".
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 483) < 4 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 483) = 4
        End If

        If gbytMcuFlash(giSETMOMDE_ADDR_START + 483) > 250 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 483) = 4
        End If

        frmSelCallEnc.cboSelCallEnc_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 483) - 4

        frmSelCallEnc.txtSelCallEnc_0.Text = SelCallCodeToStr(SELCALL_BOT)
        frmSelCallEnc.txtSelCallEnc_1.Text = SelCallCodeToStr(SELCALL_EOT)

        ' Any nonzero byte checks the box.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 480) <> 0 Then
            frmSelCallEnc.chkSelCallEnc_0.Checked = True
        Else
            frmSelCallEnc.chkSelCallEnc_0.Checked = False
        End If

        ProgramOptMask_Dec()
        SelCallEncFetchConfig = True

    End Function

    '============================================================================
    Public Function SelCallEncShowFace() As Boolean

        frmSelCallEnc.Text = mstrSoftFace(1247)
        frmSelCallEnc.lblSelCallEnc_0.Text = mstrSoftFace(1248)
        frmSelCallEnc.lblSelCallEnc_1.Text = mstrSoftFace(1249)
        frmSelCallEnc.lblSelCallEnc_2.Text = mstrSoftFace(1250)
        frmSelCallEnc.lblSelCallEnc_3.Text = mstrSoftFace(1251)
        frmSelCallEnc.lblSelCallEnc_4.Text = mstrSoftFace(1252)
        frmSelCallEnc.chkSelCallEnc_0.Text = mstrSoftFace(1253)

        Dim iLoop As Integer
        frmSelCallEnc.cboSelCallEnc_0.Items.Clear()
        ' Entry i shows i*20. In the next two lists, entry texts are the loop value times 10,
        ' starting at 10 and at 4.
        For iLoop = 0 To 250
            frmSelCallEnc.cboSelCallEnc_0.Items.Add(CStr(iLoop * 20))
        Next

        frmSelCallEnc.cboSelCallEnc_1.Items.Clear()
        For iLoop = 10 To 250
            frmSelCallEnc.cboSelCallEnc_1.Items.Add(CStr(iLoop * 10))
        Next

        frmSelCallEnc.cboSelCallEnc_2.Items.Clear()
        For iLoop = 4 To 250
            frmSelCallEnc.cboSelCallEnc_2.Items.Add(CStr(iLoop * 10))
        Next

        SelCallEncShowFace = True

    End Function
	'=============================================================================
    Public Function SelCallCodeToStr(ByVal iSort As Integer) As String

        Dim iAddr As Integer
        Dim eCodeData As Byte
        Dim iCodeBitBase As Integer

        ' The code is read from the 8-byte field for this sort.
        iAddr = SelCallStrSortToAddr(iSort)

        '先清除字符串
        SelCallCodeToStr = ""

        ' Each byte holds two digits, low nibble first, and the first F nibble ends the text,
        ' giving at most 16 characters. Example: bytes &H21, &HF3 give "1", "2", "3", then F
        ' stops, so the result is "123".
        For iCodeBitBase = 0 To 7
            eCodeData = gbytMcuFlash(iAddr + iCodeBitBase)

            '低位的字符
            If (eCodeData And &HF) = &HF Then
                Exit For
            End If

            SelCallCodeToStr = SelCallCodeToStr & SigSelCallCodeToStr(eCodeData And &HF)

            '高位的字符
            If (eCodeData And &HF0) = &HF0 Then
                Exit For
            End If

            ' The high nibble is shifted down and masked to give a 0 to 14 digit code.
            SelCallCodeToStr = SelCallCodeToStr & SigSelCallCodeToStr((eCodeData >> 4) And &HF)
        Next

    End Function

    '=============================================================================
    Public Function SelCallStrToCode(ByVal iSort As Integer, ByVal strI As String) As Boolean

        Dim iAddr As Integer
        Dim eCodeData As Byte
        Dim iCodeBitBase As Integer

        ' The code is written into the same 8-byte field that SelCallCodeToStr reads.
        iAddr = SelCallStrSortToAddr(iSort)

        '先清除码字
        For iCodeBitBase = 0 To 7
            gbytMcuFlash(iAddr + iCodeBitBase) = &HFF
        Next

        ' Only 16 characters are kept, because 8 bytes hold 16 nibbles.
        If Len(strI) >= 16 Then
            strI = Mid(strI, 1, 16)
        End If

        If Len(strI) >= 1 Then
            For iCodeBitBase = 0 To Len(strI) - 1
                eCodeData = CByte(SigSelCallStrToCode(Mid(strI, iCodeBitBase + 1, 1)))
                ' A character that maps to 15 ("F", "#" or any unrecognised one) ends encoding and
                ' leaves the rest as F. For example, "12#34" stores only "12".
                If eCodeData = &HF Then
                    Exit For
                End If

                ' Even positions fill the low nibble and odd positions the high nibble of byte i
                ' >> 1. For example, "12A" gives byte 0 = &HF1, then &H21, and byte 1 = &HFA.
                If (iCodeBitBase And 1) Then
                    gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) = gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) And &HF  '清除高字符
                    gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) = gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) Or (eCodeData << 4)
                Else
                    gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) = gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) And &HF0
                    gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) = gbytMcuFlash(iAddr + (iCodeBitBase >> 1)) Or eCodeData
                End If
            Next
        End If

        ' The result is True for every input.
        SelCallStrToCode = True

    End Function

    ''' <summary>
    ''' Each field is 8 bytes long. The list slots follow one another from offset 896.
    ''' </summary>
    Public Function SelCallStrSortToAddr(ByVal iSort As Integer) As Integer

        Select Case iSort
            Case SELCALL_BOT
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 880

            Case SELCALL_EOT
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 888

            Case SELCALL_ID
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 488

            Case SELCALL_STUN
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 496

            Case SELCALL_ACTIVE
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 504

            ' For example, sort 10 is the third slot, so its offset is 896 + 2*8 = 912. The 16
            ' slots span offsets 896 to 1023.
            Case SELCALL_LIST_FIR To SELCALL_LIST_FIR + 15
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 896 + (iSort - SELCALL_LIST_FIR) * 8

            ' Any other sort, including 5 to 7, gets the SELCALL_BOT address.
            Case Else
                SelCallStrSortToAddr = giSETMOMDE_ADDR_START + 880

        End Select
    End Function

    Public Function SigSelCallCodeToStr(ByVal iCode As Integer) As String

        Select Case iCode
            Case 0 To 9
                ' With Option Strict Off the Integer converts implicitly to "0" through "9".
                SigSelCallCodeToStr = iCode
            Case 10
                SigSelCallCodeToStr = "A"
            Case 11
                SigSelCallCodeToStr = "B"
            Case 12
                SigSelCallCodeToStr = "C"
            Case 13
                SigSelCallCodeToStr = "D"
            Case 14
                SigSelCallCodeToStr = "E"
            ' A code of 15 or any value outside 0 to 14 gives an empty string.
            Case Else
                SigSelCallCodeToStr = ""
        End Select

    End Function

    Public Function SigSelCallStrToCode(ByVal strI As String) As Integer

        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                SigSelCallStrToCode = CInt(strI)
            Case "A", "a"
                SigSelCallStrToCode = 10
            Case "B", "b"
                SigSelCallStrToCode = 11
            Case "C", "c"
                SigSelCallStrToCode = 12
            Case "D", "d"
                SigSelCallStrToCode = 13
            ' "*" is stored as 14 and so reads back as "E". Lower-case letters read back in upper
            ' case.
            Case "E", "e", "*"
                SigSelCallStrToCode = 14
            Case "F", "f", "#"
                SigSelCallStrToCode = 15
            Case Else
                SigSelCallStrToCode = 15
        End Select

    End Function

End Module
