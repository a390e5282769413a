' Moves the DTMF encoder settings between the flash image and the DTMF encoder form.
' InitDtmfEncoder fills the form's lists first and then loads values into them. LoadDtmfSettings
' reads the bytes for volume, length and interval as list indexes, and reads two 16-byte code
' slots as text. Out-of-range bytes are written back to defaults as they are read. WriteDtmfString
' and TextToDtmfCode form the write path for the code slots. Option Compare Text makes the
' model-name tests and the Select Case matches case-insensitive.
Option Compare Text
Module DtmfEncoder
    Public Const DTMF_BOT = 0
    Public Const DTMF_EOT = 1
    Public Const DTMF_ID = 2
    Public Const DTMF_STUN = 3
    Public Const DTMF_ACTIVE = 4
    Public Const DTMF_LIST_FIR = 8
    ''' <summary>
    ''' Lists must be filled before LoadDtmfSettings sets SelectedIndex. The opt mask and layout are
    ''' both bracketed on success and on error, and the error path returns False after showing the
    ''' hint.
    ''' </summary>
    Function InitDtmfEncoder() As Boolean
        On Error GoTo pErr
        If ChannelParameters.ModelCode = "DMR0" Then Return True
        frmDtmfEnc.SuspendLayout()
        MultiMain.IncrementOptMask()
        PopulateDtmfLists()
        LoadDtmfSettings()
        MultiMain.DecrementOptMask()
        frmDtmfEnc.ResumeLayout(True)
        Return True
pErr:
        MultiMain.DecrementOptMask()
        frmDtmfEnc.ResumeLayout(True)
        Call ErrorHint.ShowErrorHint("modDtmfEnc->DtmfEncInitOp")
        Return False
    End Function
    Function LoadDtmfSettings() As Boolean
        ' 設定資料
        Call MultiMain.IncrementOptMask()

        ' Each byte is clamped in the image itself, so the index always fits its list. For
        ' example, byte 255 becomes 30, which selects index 30, shown as "600".
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 79) > 250 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 79) = 30
        frmDtmfEnc.cboDtmfEnc_0.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 79) ' 音量
        If ChannelParameters.ModelName = "DXM_UV688" Then
            ' For this model the length list has five entries, so bytes 0 to 4 are indexes
            ' directly. A byte above 4 becomes 1, which is "100".
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) > 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) = 1
            frmDtmfEnc.cboDtmfEnc_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) ' 長度
        Else
            ' Otherwise the length byte holds 10 to 250 and the index is byte minus 10. For
            ' example, byte 25 gives index 15, shown as "250", and byte 5 is raised to 10, shown
            ' as "100".
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) < 10 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) = 10
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) > 250 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) = 10
            frmDtmfEnc.cboDtmfEnc_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 80) - 10 ' 長度
        End If
        ' Interval bytes run from 4 to 250 and the index is byte minus 4. Byte 4 selects "40".
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 81) < 4 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 81) = 4
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 81) > 250 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 81) = 4
        frmDtmfEnc.cboDtmfEnc_2.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 81) - 4 ' 間隔

        frmDtmfEnc.txtDtmfEnc_0.Text = ReadDtmfString(DTMF_BOT)
        frmDtmfEnc.txtDtmfEnc_1.Text = ReadDtmfString(DTMF_EOT)

        ' Any nonzero byte checks the box.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 78) Then
            frmDtmfEnc.chkDtmfEnc_0.Checked = True ' 打開時,先發ID
        Else
            frmDtmfEnc.chkDtmfEnc_0.Checked = False ' 打開時,先發ID
        End If
        Call MultiMain.DecrementOptMask()

        Return True
    End Function
    ''' <summary>
    ''' Each list's item position matches the index LoadDtmfSettings derives from the flash byte, so
    ''' the loop bounds here must match the clamps there. All combo boxes get BeginUpdate and
    ''' EndUpdate so the fill does not repaint item by item.
    ''' </summary>
    Function PopulateDtmfLists() As Boolean
        Dim i As Integer
        For Each ctl As Control In frmDtmfEnc.Controls
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).BeginUpdate() ' 開始填入項目
        Next

        frmDtmfEnc.Text = StringTable.Texts(1247)
        frmDtmfEnc.lblDtmfEnc_0.Text = StringTable.Texts(1248)
        frmDtmfEnc.lblDtmfEnc_1.Text = StringTable.Texts(1249)
        frmDtmfEnc.lblDtmfEnc_2.Text = StringTable.Texts(1250)
        frmDtmfEnc.lblDtmfEnc_3.Text = StringTable.Texts(1251)
        frmDtmfEnc.lblDtmfEnc_4.Text = StringTable.Texts(1252)
        frmDtmfEnc.chkDtmfEnc_0.Text = StringTable.Texts(1253)
        frmDtmfEnc.cboDtmfEnc_0.Items.Clear()
        For i = 0 To 250 ' 音量
            frmDtmfEnc.cboDtmfEnc_0.Items.Add(CStr((i * 20)))
        Next i
        frmDtmfEnc.cboDtmfEnc_1.Items.Clear()
        If ChannelParameters.ModelName = "DXM_UV688" Then
            frmDtmfEnc.cboDtmfEnc_1.Items.Add("50")
            frmDtmfEnc.cboDtmfEnc_1.Items.Add("100")
            frmDtmfEnc.cboDtmfEnc_1.Items.Add("200")
            frmDtmfEnc.cboDtmfEnc_1.Items.Add("300")
            frmDtmfEnc.cboDtmfEnc_1.Items.Add("500")
        Else
            For i = 10 To 250 ' 長度
                frmDtmfEnc.cboDtmfEnc_1.Items.Add(CStr((i * 10)))
            Next i
        End If
        frmDtmfEnc.cboDtmfEnc_2.Items.Clear()
        For i = 4 To 250 ' 間隔
            frmDtmfEnc.cboDtmfEnc_2.Items.Add(CStr((i * 10)))
        Next i
        ' For that model the interval row is hidden, but its list is still filled.
        If ChannelParameters.ModelName = "DXM_UV688" Then
            frmDtmfEnc.lblDtmfEnc_2.Visible = False
            frmDtmfEnc.cboDtmfEnc_2.Visible = False
        End If
        For Each ctl As Control In frmDtmfEnc.Controls
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).EndUpdate() ' 結束填入項目
        Next
        Return True
    End Function
    '--------------------------------------------------------------------------------
    Function ReadDtmfString(ByVal iSort As Integer) As String
        ' Each slot is 16 bytes starting at ConfigFieldN + 384. So DTMF_BOT reads offsets 384 to
        ' 399 and DTMF_EOT reads 400 to 415.
        Dim i As Integer
        Dim iSi As Integer = ChannelParameters.ConfigFieldN + 24 * 16 + (iSort - DTMF_BOT) * 16
        Dim sTmp As String = ""
        For i = 0 To 15
            ' Bytes with no mapping, such as the 0xFF padding, add nothing, so the text ends where
            ' the codes stop.
            sTmp = sTmp + DtmfCodeToText(SoftAdjModule.FlashImage(iSi + i))
        Next i
        Return sTmp
    End Function
    Function WriteDtmfString(ByVal iSort As Integer, ByVal strI As String) As Boolean
        Dim i As Integer
        Dim iSi As Integer = ChannelParameters.ConfigFieldN + 24 * 16 + (iSort - DTMF_BOT) * 16
        ' The whole slot is first filled with 0xFF, so a shorter string leaves no earlier codes
        ' behind.
        For i = 0 To 15
            SoftAdjModule.FlashImage(iSi + i) = &HFF
        Next i
        If Len(strI) >= 1 Then
            For i = 0 To Len(strI) - 1
                SoftAdjModule.FlashImage(iSi + i) = CByte(TextToDtmfCode(Mid(strI, i + 1, 1)))
            Next i
        End If
        Return True
    End Function
    ''' <summary>
    ''' Digits are stored as their character codes. Bytes 69 and 70 also read back as "*" and "#".
    ''' </summary>
    Function DtmfCodeToText(ByVal iCode As Integer) As String
        Dim sTmp As String
        Select Case iCode
            Case 48 To 57
                sTmp = CStr(iCode - 48)
            Case 65
                sTmp = "A"
            Case 66
                sTmp = "B"
            Case 67
                sTmp = "C"
            Case 68
                sTmp = "D"
            Case 42, 69
                sTmp = "*"
            Case 35, 70
                sTmp = "#"
            Case 32
                sTmp = " "
            Case Else
                sTmp = ""
        End Select
        Return sTmp
    End Function

    ''' <summary>
    ''' "E" and "F" are stored as the codes for "*" and "#", so writing "E" reads back as "*". Any
    ''' other character becomes 0xFF, which reads back as nothing.
    ''' </summary>
    Function TextToDtmfCode(ByVal strI As String) As Integer
        Dim iTmp As Integer
        Select Case strI
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                iTmp = CInt(strI) + 48
            Case "A", "a"
                iTmp = 65
            Case "B", "b"
                iTmp = 66
            Case "C", "c"
                iTmp = 67
            Case "D", "d"
                iTmp = 68
            Case "E", "e", "*"
                iTmp = 42
            Case "F", "f", "#"
                iTmp = 35
            Case " "
                iTmp = 32
            Case Else
                iTmp = &HFF
        End Select

        Return iTmp
    End Function

End Module
