' Shows device memory and firmware information on the soft-adjust forms. ShowMcuRam and
' ShowMcuArray copy a span of gbytMcuRam or gbytMcuArray into pairs of 16-column hex grids, each
' grid handling &H10000 addresses, and mark cells red where the value changed and orange where it
' did not. ShowSoftVer decodes packed version and date bytes from gbytMcuFlash into a label and
' text boxes, with layouts that vary by gstrMcuSort. ShowChInfo builds receive and transmit
' frequency text from received bytes and routes it to a text box chosen by a sort code.
Option Strict Off
Option Explicit On
Partial Module modSoftAdj

    ''' <summary>
    ''' When neither gbShowInTbl nor bForceShow is set, the function exits with the default False
    ''' and touches no control. Otherwise it always returns True.
    ''' </summary>
    Public Function ShowMcuRam(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        If ((gbShowInTbl = False) And (bForceShow = False)) Then Exit Function

        Dim i As Integer
        Dim x As Integer
        Dim y As Integer
        Dim byNew As Byte
        Dim byOld As Byte

        '将表格切换到对应页
        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 1
        ' Scrolls so that the row holding iStartAddr is the first one shown, and selects the
        ' sub-tab for its &H10000 half. A start at or above &H20000 leaves the scroll position and
        ' sub-tab unchanged.
        If (iStartAddr < &H10000) Then
            frmSoftAdj.dgvRamDat_0.FirstDisplayedScrollingRowIndex = iStartAddr \ 16
            frmSoftAdj.tabctlSoftAdj_3.SelectedIndex = 0
        ElseIf (iStartAddr < &H20000) Then
            frmSoftAdj.dgvRamDat_1.FirstDisplayedScrollingRowIndex = (iStartAddr - &H10000) \ 16
            frmSoftAdj.tabctlSoftAdj_3.SelectedIndex = 1
        End If

        ' Each address maps to column i Mod 16 and row i \ 16 within its half. For example,
        ' &H10025 falls in dgvRamDat_1 at row 2, column 5. Addresses at or above &H20000 match
        ' neither branch and are skipped.
        For i = iStartAddr To iEndAddr
            byNew = gbytMcuRam(i)
            x = i Mod 16
            If (i < &H10000) Then
                '写表格
                y = i \ 16
                ' The cell's current text is parsed as hex to recover the byte shown before. Every
                ' cell in the range must therefore already hold hex text, or Convert.ToByte
                ' throws.
                byOld = Convert.ToByte(frmSoftAdj.dgvRamDat_0.Item(x, y).Value, 16)
                frmSoftAdj.dgvRamDat_0.Item(x, y).Value = HexFormat(byNew)

                ' Orange means this refresh left the byte unchanged, and red means it differs from
                ' what the grid showed.
                If (byNew = byOld) Then
                    frmSoftAdj.dgvRamDat_0.Item(x, y).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvRamDat_0.Item(x, y).Style.ForeColor = Color.Red
                End If
            ElseIf (i < &H20000) Then
                y = (i - &H10000) \ 16
                byOld = Convert.ToByte(frmSoftAdj.dgvRamDat_1.Item(x, y).Value, 16)
                frmSoftAdj.dgvRamDat_1.Item(x, y).Value = HexFormat(byNew)

                If (byNew = byOld) Then
                    frmSoftAdj.dgvRamDat_1.Item(x, y).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvRamDat_1.Item(x, y).Style.ForeColor = Color.Red
                End If
            End If
        Next

        Return (True)
    End Function

    ''' <summary>
    ''' Follows the same flow as ShowMcuRam, including the early exit, hex parse and colouring. It
    ''' reads gbytMcuArray and uses main tab 2, the dgvArrayDat grids and tabctlSoftAdj_4.
    ''' </summary>
    Public Function ShowMcuArray(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        If ((gbShowInTbl = False) And (bForceShow = False)) Then Exit Function

        Dim i As Integer
        Dim x As Integer
        Dim y As Integer
        Dim byNew As Byte
        Dim byOld As Byte

        '将表格切换到对应页
        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 2
        If (iStartAddr < &H10000) Then
            frmSoftAdj.dgvArrayDat_0.FirstDisplayedScrollingRowIndex = iStartAddr \ 16
            frmSoftAdj.tabctlSoftAdj_4.SelectedIndex = 0
        ElseIf (iStartAddr < &H20000) Then
            frmSoftAdj.dgvArrayDat_1.FirstDisplayedScrollingRowIndex = (iStartAddr - &H10000) \ 16
            frmSoftAdj.tabctlSoftAdj_4.SelectedIndex = 1
        End If

        For i = iStartAddr To iEndAddr
            byNew = gbytMcuArray(i)
            x = i Mod 16
            If (i < &H10000) Then
                '写表格
                y = i \ 16
                byOld = Convert.ToByte(frmSoftAdj.dgvArrayDat_0.Item(x, y).Value, 16)
                frmSoftAdj.dgvArrayDat_0.Item(x, y).Value = HexFormat(byNew)

                If (byNew = byOld) Then
                    frmSoftAdj.dgvArrayDat_0.Item(x, y).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvArrayDat_0.Item(x, y).Style.ForeColor = Color.Red
                End If
            ElseIf (i < &H20000) Then
                y = (i - &H10000) \ 16
                byOld = Convert.ToByte(frmSoftAdj.dgvArrayDat_1.Item(x, y).Value, 16)
                frmSoftAdj.dgvArrayDat_1.Item(x, y).Value = HexFormat(byNew)

                If (byNew = byOld) Then
                    frmSoftAdj.dgvArrayDat_1.Item(x, y).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvArrayDat_1.Item(x, y).Style.ForeColor = Color.Red
                End If
            End If
        Next

        Return (True)
    End Function

    Public Function ShowSoftVer() As Boolean
        Dim sVer As String
        Dim i As Integer

        ' For "01A", all display work goes to Modu01AUpdate_ShowFileSoftVer and nothing below
        ' runs.
        If (gstrMcuSort = "01A") Then
            Call Modu01AUpdate_ShowFileSoftVer()
        Else
            'IAP版本
            sVer = mstrSoftFace(885) & ": V" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) And &HFS))
            ' The version byte splits into high and low nibbles, so &H23 shows V2.3. Bit &H20 of
            ' the third byte picks the date layout. When the bit is set, the second byte's high
            ' nibble plus 20 gives the year digits and &HDF clears the bit from the day. When it
            ' is clear, the offset is 10 and the raw byte is the day. For example, second byte
            ' &H5A with third byte &H31 gives 2025-10-17, and third byte &H11 gives 2015-10-17. No
            ' part is zero-padded.
            If (0 <> (gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &H20)) Then
                sVer = sVer & "  " & mstrSoftFace(887) & ": 20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &HDFS))
            Else
                sVer = sVer & "  " & mstrSoftFace(887) & ": 20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2)))
            End If

            'APP版本
            sVer = sVer & "    " & mstrSoftFace(886) & ": V" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) And &HFS))
            ' The app block uses the same three-byte layout, starting at giAPP_VER_ADDR_START.
            If (0 <> (gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &H20)) Then
                sVer = sVer & "  " & mstrSoftFace(887) & ": 20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &HDFS))
            Else
                sVer = sVer & "  " & mstrSoftFace(887) & ": 20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2)))
            End If

            ' Only LYCG003 appends the bytes at giAPP_ID_ADDR_START - 7 and - 6 as hex.
            If (gstrMcuSort = "LYCG003") Then
                sVer = sVer & "_" & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 6))
            End If
            frmSoftAdj.lblSoftAdj_7.Text = sVer

            '---------------------------------------
            '显示电台信息
            '2页IAP程序版本信息
            If (gstrMcuSort = "LYCG003") Then
                ' The radio info pages repeat the decode without labels. When the date bit is set,
                ' the text from CompileTimeToHourMinute for the flash byte six below the version
                ' block is appended. The UID is the byte just before the block, followed by the
                ' byte two before it.
                sVer = "V" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) And &HFS))
                If (0 <> (gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &H20)) Then
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &HDFS))
                    sVer = sVer & CompileTimeToHourMinute(gbytMcuFlash(giIAP_VER_ADDR_START - 6))
                Else
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2)))
                End If

                frmRadioInfo.txtRadioInfo_3.Text = sVer & " -- UID:" & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 2))

                '3页app程序版本信息
                sVer = "V" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) And &HFS))
                If (0 <> (gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &H20)) Then
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &HDFS))
                    sVer = sVer & CompileTimeToHourMinute(gbytMcuFlash(giAPP_VER_ADDR_START - 6))
                Else
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2)))
                End If
                sVer = sVer & " -- UID:" & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 2))
                sVer = sVer & "_" & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7))
                sVer = sVer & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 6))
            Else
                '2页IAP程序版本信息
                sVer = "V" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START) And &HFS))
                If (0 <> (gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &H20)) Then
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2) And &HDFS))
                    sVer = sVer & CompileTimeToHourMinute(gbytRdIapIdVer_Extern(6))
                Else
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giIAP_VER_ADDR_START + 2)))
                End If

                frmRadioInfo.txtRadioInfo_3.Text = sVer & " -- UID:" & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giIAP_VER_ADDR_START - 2))

                '3页app程序版本信息
                sVer = "V" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) >> 4)) & "." & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START) And &HFS))
                If (0 <> (gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &H20)) Then
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 20) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2) And &HDFS))
                    sVer = sVer & CompileTimeToHourMinute(gbytRdAppIdVer_Extern(6))
                Else
                    sVer = sVer & "  20" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) \ 16) + 10) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 1) And &HFS)) & "-" & Convert.ToString((gbytMcuFlash(giAPP_VER_ADDR_START + 2)))
                End If
                sVer = sVer & " -- UID:" & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 1)) & HexFormat(gbytMcuFlash(giAPP_VER_ADDR_START - 2))
            End If

            ' Receives whichever app string the branch above built.
            frmRadioInfo.txtRadioInfo_4.Text = sVer

            '11月24号要求：新增手台边沿16个字节的显示，
            If (frmRadioInfo.txtRadioInfo_20.Visible = True) Then
                ' Copies the 16 bytes ending at giX18_QFN32_DATA_ADDR_LAST, inclusive and in
                ' ascending order, into gbytShowQfn32Ver for ShowQfn32Ver to display. The copy is
                ' skipped while txtRadioInfo_20 is hidden.
                For i = 0 To 15
                    gbytShowQfn32Ver(i) = gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + i)
                Next i
                Call ShowQfn32Ver()
            End If

        End If

        ' Returns True on every path, including the "01A" delegation.
        Return (True)

    End Function

    ''' <summary>
    ''' Returns the frequency text plus a channel field taken from gbytComAutoRx, relative to
    ''' giAutoConsumerArr + 8.
    ''' </summary>
    Public Function ShowChInfo(ByVal bytSort As Byte) As String
        Dim sRxFreq As String
        Dim i As Integer
        sRxFreq = ""
        ' Prepending each byte's hex text puts the byte at offset +11 first, so the four bytes are
        ' read lowest-first. For example, bytes &H00, &H25, &H61 and &H40, at two digits each,
        ' give "40612500", which is shown as "406.12500".
        For i = 0 To 3
            sRxFreq = HexFormat(gbytComAutoRx(giAutoConsumerArr + 8 + i)) & sRxFreq
        Next


        Dim sTxFreq As String
        sTxFreq = ""
        ' TX uses the next four bytes, offsets +12 to +15, in the same reversed order.
        For i = 4 To 7
            sTxFreq = HexFormat(gbytComAutoRx(giAutoConsumerArr + 8 + i)) & sTxFreq
        Next

        '用于显示
        Dim sFreq As String
        ' The first three characters go before the dot and the next five after it. Mid$ returns
        ' less when the text is shorter.
        sFreq = "RX " & Mid$(sRxFreq, 1, 3) & "." & Mid$(sRxFreq, 4, 5) & _
                "  TX " & Mid$(sTxFreq, 1, 3) & "." & Mid$(sTxFreq, 4, 5)

        ' bytSort values &HA0 to &HA3 pick one of four text boxes. Any other value updates none,
        ' but the string is still returned.
        If bytSort = &HA0S Then
            frmSoftAdj.txtShow_0.Text = sFreq
        ElseIf bytSort = &HA1S Then
            frmSoftAdj.txtShow_1.Text = sFreq
        ElseIf bytSort = &HA2S Then
            frmSoftAdj.txtShow_2.Text = sFreq
        ElseIf bytSort = &HA3S Then
            frmSoftAdj.txtShow_3.Text = sFreq
        End If

        ' The channel is the byte at offset +40 from giAutoConsumerArr, shown in hex.
        Return (sFreq & "  CH: " & HexFormat(gbytComAutoRx(giAutoConsumerArr + 8 + 32)))

    End Function

End Module
