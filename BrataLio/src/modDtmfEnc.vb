''' <summary>
''' Fills the DTMF encode form and converts between text and the flash image's DTMF code slots. Each
''' slot is 16 bytes starting at giSETMOMDE_ADDR_START + &amp;H180, and the slot number is given by
''' the DTMF_BOT to DTMF_ACTIVE constants. A stored byte is the ASCII code of a digit, A to D, *, #
''' or a space, and &amp;HFF marks an unused position. DtmfEncInitOp builds the lists before
''' selecting from them, as the decode form does. The decode form also reads its slots through
''' DtmfCodeToStr.
''' </summary>
Module modDtmfEnc

    ''' <summary>
    ''' These constants double as slot numbers. For example, DTMF_STUN (3) starts at base +
    ''' &amp;H180 + 3 * 16 = base + &amp;H1B0.
    ''' </summary>
    Public Const DTMF_BOT = 0
    Public Const DTMF_EOT = 1
    Public Const DTMF_ID = 2
    Public Const DTMF_STUN = 3
    Public Const DTMF_ACTIVE = 4

    Public Const DTMF_LIST_FIR = 8

    Function DtmfEncInitOp() As Boolean
        '保存原始参数值，在函数正常退出之前恢复
        On Error GoTo ErrM

        Call ProgramOptMask_Inc()
        Call DtmfEncShowFace()
        Call DtmfEncFetchConfig()

        Call ProgramOptMask_Dec()

        DtmfEncInitOp = True
        Exit Function
ErrM:
        '恢复原始参数值
        Call ProgramOptMask_Dec()
        Call ShowErr("modDtmfEnc->DtmfEncInitOp")
        DtmfEncInitOp = False
    End Function
    Function DtmfEncFetchConfig() As Boolean
        Call ProgramOptMask_Inc()

        ' The list shows n * 20 for n from 0 to 250, so the index equals the stored byte. An
        ' out-of-range byte becomes 30, which is shown as 600.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 79) > 250 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 79) = 30
        frmDtmfEnc.cboDtmfEnc_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 79)
        ' The list starts at step 10, so the index is the byte minus 10. For example, byte 25
        ' gives index 15, shown as 250. Bytes below 10 or above 250 are reset to 10.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 80) < 10 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 80) = 10
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 80) > 250 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 80) = 10
        frmDtmfEnc.cboDtmfEnc_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 80) - 10

        ' Same scheme with an offset of 4. Byte 4 gives index 0, shown as 40.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 81) < 4 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 81) = 4
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 81) > 250 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 81) = 4
        frmDtmfEnc.cboDtmfEnc_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 81) - 4
        frmDtmfEnc.txtDtmfEnc_0.Text = DtmfCodeToStr(DTMF_BOT)
        frmDtmfEnc.txtDtmfEnc_1.Text = DtmfCodeToStr(DTMF_EOT)
        ' Any nonzero byte checks the box. Unlike the decode form's flag, the byte is not
        ' rewritten to 1.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 78) Then
            frmDtmfEnc.chkDtmfEnc_0.Checked = True
        Else
            frmDtmfEnc.chkDtmfEnc_0.Checked = False
        End If

        Call ProgramOptMask_Dec()

        DtmfEncFetchConfig = True
    End Function
    Function DtmfEncShowFace() As Boolean
        frmDtmfEnc.Text = mstrSoftFace(1247)
        frmDtmfEnc.lblDtmfEnc_0.Text = mstrSoftFace(1248)
        frmDtmfEnc.lblDtmfEnc_1.Text = mstrSoftFace(1249)
        frmDtmfEnc.lblDtmfEnc_2.Text = mstrSoftFace(1250)
        frmDtmfEnc.lblDtmfEnc_3.Text = mstrSoftFace(1251)
        frmDtmfEnc.lblDtmfEnc_4.Text = mstrSoftFace(1252)
        frmDtmfEnc.chkDtmfEnc_0.Text = mstrSoftFace(1253)

        Dim iLoop As Integer
        frmDtmfEnc.cboDtmfEnc_0.Items.Clear()
        ' The stored byte is the step count, and the text shows that count scaled by 20, or by 10
        ' in the lists below.
        For iLoop = 0 To 250 Step 1
            frmDtmfEnc.cboDtmfEnc_0.Items.Add(CStr(iLoop * 20))
        Next iLoop
        frmDtmfEnc.cboDtmfEnc_1.Items.Clear()
        For iLoop = 10 To 250 Step 1
            frmDtmfEnc.cboDtmfEnc_1.Items.Add(CStr(iLoop * 10))
        Next iLoop
        frmDtmfEnc.cboDtmfEnc_2.Items.Clear()
        For iLoop = 4 To 250 Step 1
            frmDtmfEnc.cboDtmfEnc_2.Items.Add(CStr(iLoop * 10))
        Next iLoop

        DtmfEncShowFace = True
    End Function
    Function DtmfCodeToStr(ByVal iSort As Integer) As String
        Dim iAddr, iLoop As Integer
        Dim strR As String

        ' Subtracting DTMF_BOT makes the first slot start exactly at + &H180.
        iAddr = giSETMOMDE_ADDR_START + &H180 + (iSort - DTMF_BOT) * 16
        strR = ""
        For iLoop = 0 To 15 Step 1
            ' Bytes with no mapping, such as &HFF, add nothing. So bytes '1', '2', FF, ... give
            ' "12", and a slot that is not full reads back shorter than 16 characters.
            strR = strR & SigDtmfCodeToStr(gbytMcuFlash(iAddr + iLoop))
        Next iLoop

        DtmfCodeToStr = strR
    End Function
    Function DtmfStrToCode(ByVal iSort As Integer, ByVal strI As String) As Boolean
        Dim iAddr, iLoop As Integer
        iAddr = giSETMOMDE_ADDR_START + &H180 + (iSort - DTMF_BOT) * 16
        For iLoop = 0 To 15 Step 1
            ' Filling the slot with &HFF first clears characters left over from a longer earlier
            ' string.
            gbytMcuFlash(iAddr + iLoop) = &HFF
        Next iLoop
        If Len(strI) >= 1 Then
            ' Expects at most 16 characters. The loop itself does not stop at the slot end, so
            ' extra characters would land in the next slot.
            For iLoop = 0 To Len(strI) - 1 Step 1
                gbytMcuFlash(iAddr + iLoop) = SigDtmfStrToCode(Mid(strI, (iLoop + 1), 1))
            Next iLoop
        End If

        DtmfStrToCode = True
    End Function
    Function SigDtmfCodeToStr(ByVal iCode As Integer) As String
        Dim strR As String

        ' E and F decode to * and #, and a space is kept. Every other byte, including &HFF, yields
        ' an empty string.
        Select Case iCode
            Case Asc("0") To Asc("9")
                ' The Integer result is converted to text. For example, code 55 gives 7, which
                ' becomes "7".
                strR = iCode - Asc("0")
            Case Asc("A")
                strR = "A"
            Case Asc("B")
                strR = "B"
            Case Asc("C")
                strR = "C"
            Case Asc("D")
                strR = "D"
            Case Asc("*"), Asc("E")
                strR = "*"
            Case Asc("#"), Asc("F")
                strR = "#"
            Case Asc(" ")
                strR = " "
            Case Else
                strR = ""
        End Select

        SigDtmfCodeToStr = strR
    End Function
    Function SigDtmfStrToCode(ByVal strI As String) As Integer
        ' Letters match in either case. E and e become '*', and F and f become '#'. For example,
        ' "e" is stored as 42 and reads back as "*".
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                ' For example, "5" gives 5 + 48 = 53.
                SigDtmfStrToCode = CInt(strI) + Asc("0")
            Case "A"
                SigDtmfStrToCode = Asc("A")
            Case "a"
                SigDtmfStrToCode = Asc("A")
            Case "B"
                SigDtmfStrToCode = Asc("B")
            Case "b"
                SigDtmfStrToCode = Asc("B")
            Case "C"
                SigDtmfStrToCode = Asc("C")
            Case "c"
                SigDtmfStrToCode = Asc("C")
            Case "D"
                SigDtmfStrToCode = Asc("D")
            Case "d"
                SigDtmfStrToCode = Asc("D")
            Case "E"
                SigDtmfStrToCode = Asc("*")
            Case "e"
                SigDtmfStrToCode = Asc("*")
            Case "*"
                SigDtmfStrToCode = Asc("*")
            Case "F"
                SigDtmfStrToCode = Asc("#")
            Case "f"
                SigDtmfStrToCode = Asc("#")
            Case "#"
                SigDtmfStrToCode = Asc("#")
            Case " "
                SigDtmfStrToCode = Asc(" ")
            Case Else
                ' An unknown character is stored as the empty-position marker, so it disappears on
                ' read-back.
                SigDtmfStrToCode = &HFF
        End Select
    End Function

End Module
