' Keeps the channel grid and the raw byte image in step. Cell edits on the frequency columns go to
' FlashImage through WriteChannelFrequency, and the results are shown back in the grid on
' frmChannel and kept in ChannelInfoTable. Is87FreGroup checks stored rows and wipes the bytes of
' invalid ones, along with their 16-byte signal block and 256- or 512-byte config blocks.
' Is87FreGroupEx reads or sets a per-row flag inside those config blocks. The rest sets the group
' limit from the device id, unlocks dealer-code editing against an ini file, and briefly
' highlights a row header. TR_ChangeRxfreGroup may call TR_ChangeGroupDefaultValue, and IniGetPsd
' calls finishSwapFreChangeInfo.
Option Compare Text
Option Explicit On
Partial Module ChannelParameters
    ''' <summary>
    ''' ChMaxCountDef reads only element 0, and only when ChannelLimitCount is above zero and no
    ''' device or model rule matched first.
    ''' </summary>
    Public ChannelLimitTable As Integer()
    ''' <summary>
    ''' Works as a ring of slots parallel to HeaderColorSaved. A value of 5000 or more marks a
    ''' highlighted row whose index is the value minus 5000. A value below 5000 marks a free slot.
    ''' </summary>
    Public HeaderColorRowMap As Integer()
    ''' <summary>
    ''' Original header colours, stored in the same slot as their HeaderColorRowMap entry, so a
    ''' highlight can be undone.
    ''' </summary>
    Public HeaderColorSaved As Color()
    ''' <summary>
    ''' Each entry has two hex digits for the dealer code in characters 1-2 and a six-character
    ''' password in characters 4-9, as read with Mid.
    ''' </summary>
    Public DealerCodeEntries As String()

    ' 写通道组 Ready == 1 RxFreq 时写 TxFreq.
    Public Function TR_ChangeRxfreGroup(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPrevFre As String) As Boolean

        ' Any runtime error, including one inside a helper, jumps to Err_Handle and returns False.
        ' Bytes and cells written before the error stay changed.
        On Error GoTo Err_Handle

        ' Option Compare Text makes these field-name tests case-insensitive.
        If FieldNames(iCol) = "RxFreq" Then
            '2014110
            '若 RxFreq 不是有效数字或为 0, 清空该行通道组参数
            If Not IsNumeric(ChannelInfoTable(iRow, iCol)) OrElse CLng(ChannelInfoTable(iRow, iCol)) = 0 Then

                ' OrElse means CLng only ever sees numeric text. CLng rounds, so "0.4" becomes 0
                ' and still clears the whole row.
                Dim iCount As Integer
                For iCount = 0 To FieldNames.Count - 1

                    ' Clearing stops at the first blank field name, so columns after it keep their
                    ' values.
                    If FieldNames(iCount) = "" Then Exit For
                    ChannelInfoTable(iRow, iCount) = ""
                    frmChannel.dgvChInfo.Item(iCount, iRow).Value = ChannelInfoTable(iRow, iCount)
                Next iCount

                ' Writes the now-empty Rx text into the image, so the stored row is cleared as
                ' well as the grid.
                WriteChannelFrequency(iRow, iCol, FieldNames(iCol))
                ShowFrequencyCell(iRow, iCol, "RxFreq")
            Else

                Dim iRxFreAddr, _
                iRxFreHc, iRxFreHe, _
                iRxFre5, iRxFre0 As Integer

                ' Each row takes RowStride bytes from BaseOffset. Bytes 0-3 hold the Rx frequency
                ' in the layout Is87FreGroup(iAddr) reads.
                iRxFreAddr = iRow * RowStride + _
                BaseOffset

                ' Takes a snapshot before the write, so the comparison below can tell whether the
                ' stored bytes really changed.
                iRxFreHc = FlashImage(iRxFreAddr + 0)
                iRxFreHe = FlashImage(iRxFreAddr + 1)
                iRxFre5 = FlashImage(iRxFreAddr + 2)
                iRxFre0 = FlashImage(iRxFreAddr + 3)

                WriteChannelFrequency(iRow, iCol, FieldNames(iCol))

                '接收频率 Rx 改变时, 设置 bTxFreChange = True
                Dim bTxFreChange As Boolean = False
                ' The test is on the bytes, not the text. Typing the same frequency in another
                ' form leaves the bytes equal, and then TxFreq is not copied.
                If iRxFreHc <> FlashImage(iRxFreAddr + 0) Or _
                iRxFreHe <> FlashImage(iRxFreAddr + 1) Or _
                iRxFre5 <> FlashImage(iRxFreAddr + 2) Or _
                iRxFre0 <> FlashImage(iRxFreAddr + 3) Then
                    bTxFreChange = True
                End If

                ' Only a result of exactly 1 makes TxFreq follow RxFreq. The same value is passed
                ' on to the default routine below.
                Dim Prm87Tx As Integer = LookupChannelGroup(iRow)

                '同相  groupalltx = 1
                '非同相 groupalltx = 0
                If bTxFreChange = True And Prm87Tx = 1 Then
                    '收发相同 一句话设置了接收和发射时,需要复制信道接收频率到发射
                    ChannelInfoTable(iRow, iCol + 1) = ChannelInfoTable(iRow, iCol)
                    ' Assumes TxFreq is the column directly right of RxFreq, since the copy target
                    ' is iCol + 1.
                    WriteChannelFrequency(iRow, iCol + 1, "TxFreq")
                End If

                ShowFrequencyCell(iRow, iCol, "RxFreq")
                ' The Tx cell is redrawn only when it was actually copied above.
                If bTxFreChange = True And Prm87Tx = 1 Then ShowFrequencyCell(iRow, iCol + 1, "TxFreq")

                '2014110 若原频率不是有效数字, 设通道组参数为默认值
                If Not IsNumeric(strPrevFre) Then
                    ' Non-numeric previous text means the row was blank before this edit. The rest
                    ' of the row then gets default values, and TxFreq is copied again when Prm87Tx
                    ' is 1.
                    TR_ChangeGroupDefaultValue(iRow, iCol, Prm87Tx)
                End If
            End If
            '20141216
            If ChannelGroupInterval > 3 Then
                ' Runs after both the clearing path and the update path. It passes whatever is now
                ' in column ChannelGroupInterval, which may be empty.
                RadioInfoScreen.SetSpecialCode(ChannelInfoTable(iRow, ChannelGroupInterval), iRow)
            End If
        ElseIf FieldNames(iCol) = "TxFreq" Then
            ' A TxFreq edit never touches RxFreq or the other row parameters, only the encode tone
            ' column below.
            WriteChannelFrequency(iRow, iCol, FieldNames(iCol))

            ShowFrequencyCell(iRow, iCol, "TxFreq")

            ' Clearing TxFreq also clears the encode tone in column ChannelGroupStep, in the
            ' table, the image and the grid.
            If ChannelInfoTable(iRow, iCol) = "" Then
                ChannelInfoTable(iRow, ChannelGroupStep) = ""
                ApplyCtdcsValue(iRow, ChannelGroupStep, "CtdcsEnc")
                ShowToneCell(iRow, ChannelGroupStep, "CtdcsEnc")

            ElseIf Not IsNumeric(strPrevFre) Then
                ' The first TxFreq on a row that was blank copies column ChannelGroupEnd into
                ' ChannelGroupStep, then applies it as the encode tone.
                ChannelInfoTable(iRow, ChannelGroupStep) = ChannelInfoTable(iRow, ChannelGroupEnd)
                ApplyCtdcsValue(iRow, ChannelGroupStep, "CtdcsEnc")
                ShowToneCell(iRow, ChannelGroupStep, "CtdcsEnc")
            End If
        End If
        ' Reached only when nothing raised an error.
        Return True

Err_Handle:
        Return False

    End Function

    ''' <summary>
    ''' Resets one row to defaults in two passes. First it writes fixed bytes straight into
    ''' FlashImage. Then it fills each grid field from GetDefaultOptionValue through the per-field
    ''' writers. iCol must be the RxFreq column, because TxFreq is copied from it. There is no error
    ''' handler, so errors go to the caller.
    ''' </summary>
    Public Function TR_ChangeGroupDefaultValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal _
    iTxFreCtl As Integer) As Boolean

        '对某一行通道组，设置其默认值。
        'iTxFrqCtl  1 同时改变发射频率 0 不改变发射频率

        Dim iAddr As Integer
        Dim iCount As Integer
        Dim strSubItemName As String

        ' Starts at byte 8, so bytes 0-7 survive, including the Rx frequency bytes 0-3 just
        ' written by the caller.
        For iCount = 8 To RowStride - 1
            FlashImage(iRow * RowStride + _
            BaseOffset + iCount) = 255
        Next iCount

        ' Bytes 12-15 get fixed values after the 255 fill, so they always end up 0, 48, 8 and 0
        ' before the model flags below.
        FlashImage(iRow * RowStride + _
        BaseOffset + 12) = 0
        FlashImage(iRow * RowStride + _
       BaseOffset + 13) = 48 '32 + 16

        FlashImage(iRow * RowStride + _
     BaseOffset + 14) = 8  'ctdcs
        FlashImage(iRow * RowStride + _
    BaseOffset + 15) = 0  'aqt

        ' Each row owns a 16-byte block at SignalBaseOffset + row * 16, the same block
        ' Is87FreGroup() wipes for invalid rows.
        iAddr = SignalBaseOffset + (iRow * 16)
        For iCount = 0 To 15
            FlashImage(iAddr + iCount) = 255
        Next

        ' Worked values for byte 13, starting at 48: FlagCode "N" alone gives 32, "L" gives 16,
        ' and "M" gives 16 then 80. With both "N" and "M" it goes 32, then 0, then 64.
        If FlagCode = "N" Then FlashImage(iRow * RowStride + _
        BaseOffset + 13) = FlashImage(iRow * RowStride + _
        BaseOffset + 13) And 239 'bit4 0  删除有效标志
        If GridCellTextA = "L" Then FlashImage(iRow * RowStride + _
        BaseOffset + 13) = FlashImage(iRow * RowStride + _
         BaseOffset + 13) And 159 '1001111 bit6 bit5 00
        If GridCellTextA = "M" Then FlashImage(iRow * RowStride + _
        BaseOffset + 13) = FlashImage(iRow * RowStride + _
         BaseOffset + 13) And 159 '1001111 bit6 bit5 00
        If GridCellTextA = "M" Then FlashImage(iRow * RowStride + _
        BaseOffset + 13) = FlashImage(iRow * RowStride + _
         BaseOffset + 13) Or 64 'bit6 1

        ' Runs before the field loop, so the per-field writers below come after this clear.
        Call RadioInfoScreen.ClearChannelData(iRow)

        For iCount = 0 To FieldNames.Count - 1

            ' This loop stops at the "#*#@" entry, whereas the clearing loop in
            ' TR_ChangeRxfreGroup stops at a blank name.
            If FieldNames(iCount) = "#*#@" Then Exit For

            strSubItemName = FieldNames(iCount)
            Select Case strSubItemName

                ' RxFreq is left as the caller set it.
                Case "RxFreq"

                Case "TxFreq"
                    If iTxFreCtl = 1 Then '同时改变发射频率 0 不改变发射频率
                        ' Copies the RxFreq text from column iCol. With iTxFreCtl other than 1,
                        ' TxFreq keeps its current value.
                        ChannelInfoTable(iRow, iCount) = ChannelInfoTable(iRow, iCol)
                        WriteChannelFrequency(iRow, iCount, FieldNames(iCount))
                        ShowFrequencyCell(iRow, iCount, FieldNames(iCount))
                    End If

                Case Else
                    ' Every other field takes its default text. Tone fields go through
                    ' ApplyCtdcsValue, and all the rest through SetChannelParameter.
                    ChannelInfoTable(iRow, iCount) = GetDefaultOptionValue(strSubItemName)
                    If strSubItemName = "CtdcsDec" Then
                        ApplyCtdcsValue(iRow, iCount, "CtdcsDec")
                        ShowToneCell(iRow, iCount, "CtdcsDec")

                    ElseIf strSubItemName = "CtdcsEnc" Then
                        ApplyCtdcsValue(iRow, iCount, "CtdcsEnc")
                        ShowToneCell(iRow, iCount, "CtdcsEnc")
                    Else

                        SetChannelParameter(iRow, iCount, strSubItemName)
                        ShowChannelParameter(iRow, iCount, strSubItemName)
                    End If
            End Select

        Next iCount

        ' Always True. Failures surface only as exceptions to the caller.
        Return True

    End Function

    ''' <summary>
    ''' Tells whether the row at byte address iAddr holds a usable frequency. Any byte above
    ''' &amp;H99 fails, and so does a zero highest byte at offset 3.
    ''' </summary>
    Public Function Is87FreGroup(ByVal iAddr As Integer) As Boolean
        On Error GoTo ErrHandle

        ' The <= &H99 limit rejects only high upper nibbles. A digit such as A in the lower nibble
        ' is caught by IsNumeric below.
        If FlashImage(iAddr + 3) > &H99 Or FlashImage(iAddr + 3) <= &H0 Or _
        FlashImage(iAddr + 2) > &H99 Or FlashImage(iAddr + 1) > &H99 Or _
        FlashImage(iAddr + 0) > &H99 Then Return False

        Dim hztmp As String

        '要考虑到向上兼容，即第一字节 高4位不为0,也算通道组已存储值
        Dim HC5 As String
        Dim HE5 As String
        Dim H45 As String
        Dim H05 As String

        ' Each byte becomes its hex text, and the text is concatenated from offset 3 down to
        ' offset 0. With two digits per byte, bytes 00,25,46,43 at offsets 0-3 give "43462500".
        HC5 = RadioMain.ToHexByte(FlashImage(iAddr + 0))
        HE5 = RadioMain.ToHexByte(FlashImage(iAddr + 1))
        H45 = RadioMain.ToHexByte(FlashImage(iAddr + 2))
        H05 = RadioMain.ToHexByte(FlashImage(iAddr + 3))
        'ADD 20110911

        hztmp = H05 + H45 + HE5 + HC5

        ' Non-numeric text means a nibble held A-F, so the row is not a frequency.
        If Not IsNumeric(hztmp) Then Return False

        ' The digits are read as a decimal number, then checked against the allowed range by
        ' IsFrequencyInRange.
        Return IsFrequencyInRange(CLng(hztmp))

' Errors, such as an address outside FlashImage, count as an unused row.
ErrHandle:
        Return False
    End Function

    ''' <summary>
    ''' Scrubs every row from BaseOffset to ChannelEndOffset. Rows that fail Is87FreGroup(iAddr) get
    ''' their row bytes, signal block and any config block set to 255. Valid rows lose only signal
    ''' or config data whose marker bytes do not match. Block sizes are 256 bytes for LYCG003 and
    ''' 512 otherwise.
    ''' </summary>
    Public Function Is87FreGroup() As Boolean

        Dim iCount As Integer
        Dim iTmp As Integer
        Dim iAddr As Integer

        '日常标志有效 ffh 表示通道组未被使用
        '通道组存储区

        If ModelCode = "LYCG003" Then
            Dim iGroupCount As Integer = 0
            ' iGroupCount rises by one per row, so it is the row index for the signal and config
            ' block arithmetic.
            For iAddr = BaseOffset To ChannelEndOffset Step RowStride
                If Not Is87FreGroup(iAddr) Then
                    '被标记为已通道组空闲,同时将信道名称 设为 ff
                    iTmp = BaseOffset + iGroupCount * RowStride
                    ' iTmp here equals iAddr, because the loop starts at BaseOffset and steps by
                    ' RowStride.
                    For iCount = 0 To RowStride - 1
                        FlashImage(iTmp + iCount) = 255
                    Next

                    '通道组关联的 通道格式0 清除   20080131 数据
                    iTmp = SignalBaseOffset + iGroupCount * 16
                    For iCount = 0 To 15
                        FlashImage(iTmp + iCount) = 255
                    Next iCount

                    '码组等信息区
                    If iGroupCount <= 15 Then
                        ' Only rows 0-15 have a config block in the ConfigFieldBy area, 256 bytes
                        ' each on this model.
                        iTmp = ConfigFieldBy + iGroupCount * 256
                        For iCount = 0 To 255
                            FlashImage(iTmp + iCount) = 255
                        Next iCount
                    End If

                    'user code
                    If 128 <= iGroupCount And iGroupCount <= 143 Then
                        ' Rows 128-143 map to 256-byte blocks in the ConfigFieldBz area, starting
                        ' at block 0 for row 128.
                        iTmp = ConfigFieldBz + (iGroupCount - 128) * 256
                        For iCount = 0 To 255
                            FlashImage(iTmp + iCount) = 255
                        Next iCount
                    End If
                Else
                    '20141216
                    '去掉了对  9DH(GroupLabel)侦测， 该值可能为 0xff    20090401
                    '20080414
                    iTmp = SignalBaseOffset + iGroupCount * 16
                    ' The block is kept unless byte 3 or byte 8 equals 90. Otherwise bytes 3-15
                    ' are set to 255, and bytes 0-2 always remain.
                    If FlashImage(iTmp + 3) <> 90 And _
                    FlashImage(iTmp + 8) <> 90 Then
                        '通道组关联的 通道格式0 去掉  20080131 数据
                        For iCount = 3 To 15
                            FlashImage(iTmp + iCount) = 255 '20090803 0 - 7
                        Next iCount
                    End If
                    '码组等信息区
                    If iGroupCount <= 15 Then
                        iTmp = ConfigFieldBy + iGroupCount * 256
                        ' On this model a config block is kept only when its first byte is 90.
                        If FlashImage(iTmp + 0) <> 90 Then
                            '码组存在，但信息失效,情况考虑 2 disabled 4 public 6 private
                            '20090803
                            For iCount = 0 To 255
                                '20090803  0 - 255
                                FlashImage(iTmp + iCount) = 255
                            Next iCount
                        End If
                    End If

                    'AQ codes
                    If 128 <= iGroupCount And iGroupCount <= 143 Then
                        iTmp = ConfigFieldBz + (iGroupCount - 128) * 256
                        If FlashImage(iTmp + 0) <> 90 Then
                            '码组存在，但信息失效,情况考虑 2 disabled 4 public 6 private
                            '20090803
                            For iCount = 0 To 255
                                '20090803   0 - 255
                                FlashImage(iTmp + iCount) = 255
                            Next iCount
                        End If
                    End If
                End If
                ' Advances even for invalid rows, so indexes stay matched to addresses.
                iGroupCount += 1
            Next iAddr
        Else


            Dim iGroupCount As Integer = 0
            For iAddr = BaseOffset To ChannelEndOffset Step RowStride
                If Not Is87FreGroup(iAddr) Then
                    '被标记为已通道组空闲,同时将信道名称 设为 ff
                    iTmp = BaseOffset + iGroupCount * RowStride
                    For iCount = 0 To RowStride - 1
                        FlashImage(iTmp + iCount) = &HFF
                    Next

                    '通道组关联的 通道格式0 清除   20080131 数据
                    iTmp = SignalBaseOffset + iGroupCount * 16
                    For iCount = 0 To 15
                        FlashImage(iTmp + iCount) = 255
                    Next iCount

                    '码组等信息区
                    If iGroupCount <= 15 Then
                        ' On other models each config block is 512 bytes, so rows 0-15 span 8192
                        ' bytes of ConfigFieldBy.
                        iTmp = ConfigFieldBy + iGroupCount * 512
                        For iCount = 0 To 511  '20090128 255 -> 511
                            FlashImage(iTmp + iCount) = 255
                        Next iCount
                    End If
                    ' The ConfigFieldBz blocks belong to rows BankOffset to BankOffset + 15 rather
                    ' than fixed numbers.
                    If BankOffset <= iGroupCount And iGroupCount <= BankOffset + 15 Then
                        iTmp = ConfigFieldBz + (iGroupCount - BankOffset) * 512
                        For iCount = 0 To 511  '20090128 255 -> 511
                            FlashImage(iTmp + iCount) = 255
                        Next iCount
                    End If
                Else
                    '20141216
                    '去掉了对  9DH(GroupLabel)侦测， 该值可能为 0xff    20090401
                    '20080414
                    iTmp = SignalBaseOffset + iGroupCount * 16
                    If FlashImage(iTmp + 3) <> 90 And _
                    FlashImage(iTmp + 8) <> 90 Then
                        '通道组关联的 通道格式0 去掉  20080131 数据
                        For iCount = 3 To 15
                            FlashImage(iTmp + iCount) = 255 '20090803 0 - 7
                        Next iCount
                    End If
                    '码组等信息区
                    If iGroupCount <= 15 Then
                        iTmp = ConfigFieldBy + iGroupCount * 512
                        '20090828
                        If FlashImage(iTmp + 512 - 2) <> 90 Or _
                        (FlashImage(iTmp + 512 - 1) And &HF0) <> 48 Then
                            ' A valid 512-byte block needs 90 at byte 510 and a high nibble of 3
                            ' (value &H30) at byte 511. Failing either wipes the whole block.
                            For iCount = 0 To 511 '20090128 255 -> 511
                                FlashImage(iTmp + iCount) = 255
                            Next iCount
                        End If
                    End If
                    '20090828
                    If BankOffset <= iGroupCount And iGroupCount <= BankOffset + 15 Then
                        iTmp = ConfigFieldBz + (iGroupCount - BankOffset) * 512
                        '20090828
                        If FlashImage(iTmp + 512 - 2) <> 90 Or _
                        (FlashImage(iTmp + 512 - 1) And &HF0) <> 48 Then
                            For iCount = 0 To 511 '20090128 255 -> 511
                                FlashImage(iTmp + iCount) = 255
                            Next iCount
                        End If
                    End If

                End If
                iGroupCount += 1
            Next iAddr
        End If
        ' Always returns True. The scrub works only through its side effects on FlashImage.
        Return True
    End Function

    ''' <summary>
    ''' With iGs 0 it reads a row's flag and returns 1 if set, 0 if clear, or 2 if the row has no
    ''' valid config block. With other iGs it writes the flag and returns 1, or 2 when there is no
    ''' block. On LYCG003, iGs 1 writes 255 and any other value writes 90. Elsewhere, iGs 2 sets the
    ''' nibble and any other nonzero value clears it.
    ''' </summary>
    Public Function Is87FreGroupEx(ByVal iRow As Integer, ByVal iGs As Integer) As Integer

        '''''''''日常标志要能表征的通道组的真实状况'''''''''''
        'I  2 no point
        'I  0 通道组空闲
        '2014.06.29
        Dim iAddrEx As Integer
        If ModelCode = "LYCG003" Then
            ' Rows 128-143 are reachable on LYCG003 only when ContactNameD is "2".
            If ContactNameD = "2" Then
                If iRow < 16 Then
                    iAddrEx = ConfigFieldBy + iRow * 256
                ElseIf 128 <= iRow And iRow < 144 Then
                    iAddrEx = ConfigFieldBz + (iRow - 128) * 256
                Else
                    Return 2
                End If
            Else
                If iRow < 16 Then
                    iAddrEx = ConfigFieldBy + iRow * 256
                Else
                    Return 2
                End If
            End If
            ' Byte 1 must be 48 or 49 for the block to count. Otherwise it returns 2, even for a
            ' write request.
            If FlashImage(iAddrEx + 1) = 48 Or FlashImage(iAddrEx + 1) = 49 Then

                If iGs = 0 Then
                    If FlashImage(iAddrEx + 0) = 90 Then
                        Return 1
                    Else
                        Return 0
                    End If
                ElseIf iGs = 1 Then
                    FlashImage(iAddrEx + 0) = 255
                Else
                    FlashImage(iAddrEx + 0) = 90
                End If
            Else
                Return 2
            End If

        Else
            ' And binds tighter than Or, so this reads as row < 16, or row within BankOffset to
            ' BankOffset + 15.
            If iRow < 16 Or BankOffset + 0 <= iRow And iRow < BankOffset + 16 Then

                If iRow < 16 Then
                    iAddrEx = ConfigFieldBy + iRow * 512
                Else
                    iAddrEx = ConfigFieldBz + (iRow - BankOffset) * 512
                End If

                ' Byte 510 of the block must be 90, or the row reports 2.
                If FlashImage(iAddrEx + 512 - 2) = 90 Then
                    If iGs = 0 Then
                        If ((FlashImage(iAddrEx + 512 - 1) And &HF0) = 48) Then
                            Return 1
                        Else
                            Return 0
                        End If
                    Else
                        ' Writes change only the upper nibble of byte 511, and the lower nibble is
                        ' kept.
                        FlashImage(iAddrEx + 512 - 1) = FlashImage(iAddrEx + 512 - 1) And &HF
                        If iGs = 2 Then
                            FlashImage(iAddrEx + 512 - 1) = FlashImage(iAddrEx + 512 - 1) Or &H30
                        End If
                    End If
                Else
                    Return 2
                End If
            Else
                Return 2
            End If
        End If
        ' Reached only after a write, so a successful set or clear returns 1.
        Return 1

    End Function

    ''' <summary>
    ''' Only acts when EnableGridGroup is True. It then clears the row flag through Is87FreGroupEx
    ''' with iGs 1 and shows text 754 in the flag column while storing "0". It returns 1 either way.
    ''' </summary>
    Public Function TR_ModifyChannelGroupLabel(ByVal iRow As Integer) As Integer
        If EnableGridGroup = True Then
            '发生于 chGroupLabel 将通道组之用
            Call Is87FreGroupEx(iRow, 1)
            ChannelInfoTable(iRow, ChannelGroupFlag) = "0"
            frmChannel.dgvChInfo.Item(ChannelGroupFlag, iRow).Value = StringTable.Texts(754)

        End If

        Return 1

    End Function

    ''' <summary>
    ''' Disables the password combo first, so it stays disabled unless every check passes. The
    ''' dealer code must match an entry's first two hex digits, and the ini value stored under that
    ''' code must equal the entry's password. Always returns True.
    ''' </summary>
    Public Function finishSwapFreChangeInfo(ByVal bytDealerCode As Byte) As Boolean
        frmSmRwCode.cboDealerPsd.Enabled = False
        Dim bResult As Boolean = False
        Dim strCode As String, bytCode As Byte, strPsd As String

        Dim k As Integer
        '密码表 First 6 位的十六进制字串
        For k = 0 To DealerCodeEntries.Count - 1
            ' Val("&H" + "1F") yields 31. The first entry whose code matches wins.
            strCode = Mid(DealerCodeEntries(k), 1, 2)
            bytCode = Val("&H" + strCode)

            If bytCode = bytDealerCode Then
                bResult = True
                Exit For
            End If
        Next k

        ' Exit For leaves k on the matching entry, and the password read below relies on that.
        If bResult Then
            Dim strIni As String
            strIni = "C:\RadioSoft\"
            ' Creates the folder chain one level at a time, parent before child.
            If Not System.IO.Directory.Exists(strIni) Then
                My.Computer.FileSystem.CreateDirectory(strIni)
            End If
            strIni = "C:\RadioSoft\PcSoftFile\"
            If Not System.IO.Directory.Exists(strIni) Then
                My.Computer.FileSystem.CreateDirectory(strIni)
            End If
            ' The ini key is the hex text of the code, the same key IniGetPsd writes.
            strCode = RadioMain.ToHexByte(bytCode)
            strPsd = Mid(DealerCodeEntries(k), 4, 6)
            strIni = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            ' An empty default means a missing key matches only a password of empty text.
            If IniFile.ReadValue("DealerCode", strCode, "", strIni) = strPsd Then
                frmSmRwCode.cboDealerPsd.Enabled = True
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Accepts a six-character numeric password that equals characters 4-9 of some entry. It stores
    ''' the password in the ini under that entry's code, then calls finishSwapFreChangeInfo to
    ''' refresh the combo's state. A message box reports success or failure, and it returns True
    ''' either way.
    ''' </summary>
    Public Function IniGetPsd(ByVal strPsd As String) As Boolean
        Dim bResult As Boolean = False

        Dim bCode As Byte
        Dim strCode As String, strIni As String

        '密码表 First 6 位的十六进制字串
        Dim k As Integer
        ' IsNumeric also accepts forms such as "1.2e3", which is six characters long.
        If Len(strPsd) = 6 And IsNumeric(strPsd) Then
            For k = 0 To DealerCodeEntries.Count - 1
                ' Duplicate passwords resolve to the first entry, and k keeps its index for the
                ' code below.
                If Mid(DealerCodeEntries(k), 4, 6) = strPsd Then
                    bResult = True
                    Exit For
                End If
            Next k
        End If

        If bResult Then
            strIni = "C:\RadioSoft\"
            If Not System.IO.Directory.Exists(strIni) Then
                My.Computer.FileSystem.CreateDirectory(strIni)
            End If
            strIni = "C:\RadioSoft\PcSoftFile\"
            If Not System.IO.Directory.Exists(strIni) Then
                My.Computer.FileSystem.CreateDirectory(strIni)
            End If
            ' The code comes from the matched entry, not from the radio image.
            bCode = Val("&H" + Mid(DealerCodeEntries(k), 1, 2))
            strCode = RadioMain.ToHexByte(bCode)
            strIni = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            IniFile.WriteValue("DealerCode", strCode, strPsd, strIni)

            '20090315
            '使显示正常
            If ModelCode = "LYCG003" Then
                ' The dealer code byte is read from the image at a model-dependent offset below
                ' DealerCodeAddress. This byte, not the entry code, decides whether the combo
                ' becomes enabled.
                finishSwapFreChangeInfo(FlashImage(DealerCodeAddress - 224 - 15 + 0))
            Else
                finishSwapFreChangeInfo(FlashImage(DealerCodeAddress - 11 + 0))
            End If

            MsgBox("启用经销商编号修改成功! " + CStr(strCode), MsgBoxStyle.OkOnly, StringTable.Texts(70))
            '20090315
        Else
            MsgBox("密码错误!", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If

        Return True
    End Function

    Public Function SetTheMaxNumberOfChannels(ByVal strZoneModelCode As String) As Boolean


        Return True

    End Function
    ''' <summary>
    ''' Sets ChannelLimits.MaxGroupCount from DeviceId's ProductCode and VersionCode. The first
    ''' matching branch wins, so order matters. For example, product 176 with version 30 gets 32
    ''' here, although the generic branch below also matches, since 30 And &amp;HF0 is 16, and would
    ''' give 250. It always returns True.
    ''' </summary>
    Public Function ChMaxCountDef() As Boolean

        '-- LWCG032   CHANNEL_LWCG032_GROUP_CNT
        If (DeviceId.ProductCode = 191 And (DeviceId.VersionCode And 63) = 19) Or _
           (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 33) Or _
           (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 18) Or _
           (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 29) Then
            ' "VersionCode And 63" keeps the low six bits. Product 191 version 19 stops here at
            ' 80, before the generic 250 rule.
            ChannelLimits.MaxGroupCount = 80 ' CHANNEL_LWCG032_GROUP_CNT

            '-- LYCG011   CHANNEL_GROUP_CNT_LW
        ElseIf (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 23) Then
            ChannelLimits.MaxGroupCount = 250 'CHANNEL_GROUP_CNT_LW

            '-- LYCG017
        ElseIf (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 30) Or _
               (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 46) Or _
               (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 62) Then
            ChannelLimits.MaxGroupCount = 32

            '-- LWCG031    CHANNEL_LWCG031_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 191 And (DeviceId.VersionCode And 63) = 21) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LWCG031_GROUP_CNT

            '-- LWCG033    CHANNEL_LWCG033_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 191 And (DeviceId.VersionCode And 63) = 26) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LWCG033_GROUP_CNT

            '-- LY059     CHANNEL_LY059_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 20) Or _
               (DeviceId.ProductCode = 191 And (DeviceId.VersionCode And 63) = 24) Then
            ChannelLimits.MaxGroupCount = 16 'i16 CHANNEL_LY059_GROUP_CNT

            '-- LY065     CHANNEL_LY065_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 19) Or _
               (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 28) Then
            ChannelLimits.MaxGroupCount = 200 ' CHANNEL_LY065_GROUP_CNT

            '-- LY069     CHANNEL_LY069_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 27) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LY069_GROUP_CNT

            '-- LY097     CHANNEL_LY097_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 24) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LY097_GROUP_CNT

            '-- LY104     CHANNEL_LY104_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 45) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LY104_GROUP_CNT

            '-- LY105     CHANNEL_LY105_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 25) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_LY105_GROUP_CNT

            '-- NPY006    CHANNEL_NPY006_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And 63) = 34) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_NPY006_GROUP_CNT

            '-- NPY008    CHANNEL_NPY008_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And &H3F And &HF0) = 48) Then
            ChannelLimits.MaxGroupCount = 250 '250  CHANNEL_NPY008_GROUP_CNT

            '-- NPY005     CHANNEL_NPY005_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 20) Then
            ChannelLimits.MaxGroupCount = 160 'NPY005

            '-- NPY007     CHANNEL_NPY007_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 19) Then
            ChannelLimits.MaxGroupCount = 160 'NPY007

            '-- NPY009     CHANNEL_NPY009_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And 63) = 21) Then
            ChannelLimits.MaxGroupCount = 250 'NPY009

            '-- NPY013    CHANNEL_NPY013_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 200 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Then
            ChannelLimits.MaxGroupCount = 199 'NPY013

            '-- LYCG004.LYCG008  CHANNEL_LYCG004_GROUP_CNT  LYCG008
        ElseIf (DeviceId.ProductCode = 208 And (DeviceId.VersionCode And 63) = 18) Then
            ChannelLimits.MaxGroupCount = 80 'LYCG004 LYCG008


        ElseIf (DeviceId.ProductCode = 180 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 185 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 186 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 187 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 188 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 191 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 114 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 194 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 194 And (DeviceId.VersionCode And &HF0) = 32) Or _
               (DeviceId.ProductCode = 195 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 192 And DeviceId.VersionCode = 18) Or _
               (DeviceId.ProductCode = 193 And DeviceId.VersionCode = 18) Or _
               (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And &H3F And &HF0) = 32) Or _
               (DeviceId.ProductCode = 176 And (DeviceId.VersionCode And &H3F And &HF0) = 48) Or _
               (DeviceId.ProductCode = 177 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 178 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 175 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 184 And (DeviceId.VersionCode And &H3F And &HF0) = 16) Or _
               (DeviceId.ProductCode = 196 And (DeviceId.VersionCode And &H3F And &HF0) = 48) Then '20080721
            ' A broad catch-all for many products. Only devices that passed every specific test
            ' above reach it.
            ChannelLimits.MaxGroupCount = 250 '250 ' CHANNEL_SIMPLE_GROUP_CNT

        ElseIf (DeviceId.ProductCode = 115 And ((DeviceId.VersionCode And &HF0) = 16 Or (DeviceId.VersionCode And &HF0) = 32)) Then ' 20110727
            ChannelLimits.MaxGroupCount = 2

            '-- PY026;  PY030
        ElseIf (DeviceId.ProductCode = 106 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 113 And (DeviceId.VersionCode And &HF0) = 16) Then
            ChannelLimits.MaxGroupCount = 16 ' CHANNEL_SPECIAL_GROUP_CNT

        ElseIf (DeviceId.ProductCode = 189 And DeviceId.VersionCode = 33) Then
            ChannelLimits.MaxGroupCount = 16

            '--  LYCG010;  LYCG013
        ElseIf (DeviceId.ProductCode = 189 And DeviceId.VersionCode = &H22) Then
            ChannelLimits.MaxGroupCount = 22
        ElseIf (DeviceId.ProductCode = 103 And DeviceId.VersionCode = &H12) Then
            ChannelLimits.MaxGroupCount = 128 '20110727
            '--  LWCG007
        ElseIf (DeviceId.ProductCode = 105 And (DeviceId.VersionCode And &HF0) = 32) Then
            ChannelLimits.MaxGroupCount = 80 '20110727

            '-- LYCG006 LYCG011 LYCG021
        ElseIf (DeviceId.ProductCode = 102 And DeviceId.VersionCode = &H16) Or _
               (DeviceId.ProductCode = 102 And DeviceId.VersionCode = &H89) Then
            ChannelLimits.MaxGroupCount = 96
            '-- LYCG001 LYCG002 LYCG005 LYCG007 LYCG009 NPY021
        ElseIf (DeviceId.ProductCode = 101 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 108 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 109 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 112 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 173 And DeviceId.VersionCode = 17) Then
            ChannelLimits.MaxGroupCount = 99

            '-- NPY015  CHANNEL_NPY015_GROUP_CNT
        ElseIf (DeviceId.ProductCode = 174 And DeviceId.VersionCode = &H13) Then
            ' Version &H13 on product 174 must be tested before the next branch, where 174 with
            ' &H13 And &HF0 = 16 would give 16 instead of 32.
            ChannelLimits.MaxGroupCount = 32


            '-- NPY004 NPY010 NPY011 NPY015 LYCG031 NPY016 20141106
        ElseIf (DeviceId.ProductCode = 118 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 171 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 172 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 174 And (DeviceId.VersionCode And &HF0) = 16) Or _
               (DeviceId.ProductCode = 174 And (DeviceId.VersionCode And &HF0) = 32) Or _
               (DeviceId.ProductCode = 174 And (DeviceId.VersionCode And &HF0) = 48) Or _
               (DeviceId.ProductCode = 174 And (DeviceId.VersionCode And &HF0) = 64) Or _
               (DeviceId.ProductCode = 171 And DeviceId.VersionCode = 33) Or _
               (DeviceId.ProductCode = 173 And DeviceId.VersionCode = 18) Or _
               (DeviceId.ProductCode = 173 And DeviceId.VersionCode = &H21) Or _
               (DeviceId.ProductCode = 170 And (DeviceId.VersionCode And &HF0) = 32) Then
            ChannelLimits.MaxGroupCount = 16


        ElseIf ModelCode = "LYCG003" Then '20110806
            ' Falls back to model and table settings only when no device id rule matched. The last
            ' resort is 199.
            ChannelLimits.MaxGroupCount = ChannelCacheCount '20110926
        ElseIf ChannelLimitCount > 0 Then
            ChannelLimits.MaxGroupCount = ChannelLimitTable(0)
        Else
            ChannelLimits.MaxGroupCount = 199
        End If

        Return True

    End Function
    ''' <summary>
    ''' Paints the header cell of each row from iRowFir to iRowLast inclusive. If iRowFir is greater
    ''' than iRowLast, nothing is painted.
    ''' </summary>
    Public Function TR_ChangeChBackColor(ByVal color As Color, ByVal iRowFir As Integer, ByVal iRowLast As Integer) As Boolean
        Dim iRow As Integer
        For iRow = iRowFir To iRowLast
            frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor = color
        Next iRow

        Return True

    End Function
    ''' <summary>
    ''' Highlights one row header and arranges for it to be restored. It saves the original colour
    ''' in the ring slot, puts back every earlier highlight, paints the new colour, starts the
    ''' one-second timer and stores the time limit. Errors show a hint and return False.
    ''' </summary>
    Public Function SetChBackColor_SetTmrRecoveryTime(ByVal color As Color, ByVal iRow As Integer, ByVal iMaxTime As Integer) As Boolean
        On Error GoTo errhandle

        Dim backcolor As Color
        Dim k As Integer
        '20111110
        backcolor = frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor


        For k = 0 To HeaderColorRowMap.Count - 1
            If HeaderColorRowMap(k) >= 5000 Then
                If HeaderColorRowMap(k) - 5000 = iRow Then
                    backcolor = HeaderColorSaved(k)
                End If
            End If
        Next
        ' Saved before the restore loop clears the markers, so re-highlighting a row keeps its
        ' true original colour.
        HeaderColorSaved(HeaderColorIndex) = backcolor

        '20111110  end
        For k = 0 To HeaderColorRowMap.Count - 1
            If HeaderColorRowMap(k) >= 5000 Then
                frmChannel.dgvChInfo.Rows(HeaderColorRowMap(k) - 5000).HeaderCell.Style.BackColor _
                   = HeaderColorSaved(k)
                HeaderColorRowMap(k) = 0
            End If
        Next

        frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor = color

        ' Adding 5000 marks the slot as in use, so the restore loop can tell it from a free slot.
        HeaderColorRowMap(HeaderColorIndex) = 5000 + iRow
        HeaderColorIndex = HeaderColorIndex + 1
        ' Wraps to 0, so the oldest slot is reused once the ring is full.
        If HeaderColorIndex >= HeaderColorRowMap.Count Then
            HeaderColorIndex = 0
        End If

        ' Restarts the count on every highlight.
        ColorRecoveryCounter = 0

        ' The interval is set only when the timer is off, so a running timer keeps its current
        ' interval.
        If frmChannel.tmrChannel_0.Enabled = False Then
            frmChannel.tmrChannel_0.Interval = 1000
            frmChannel.tmrChannel_0.Enabled = True
        End If

        ' When iMaxTime is 0, RecoveryTimeSettings(0) is used if numeric. A setting of "0" or
        ' non-numeric text still ends at 30.
        If iMaxTime = 0 Then If IsNumeric(RecoveryTimeSettings(0)) Then _
        iMaxTime = CInt(RecoveryTimeSettings(0))
        If iMaxTime = 0 Then iMaxTime = 30    '30 秒后行首颜色恢复
        RecoveryTimeLimit = iMaxTime

        Return True
errhandle:
        Call ErrorHint.ShowErrorHint("modChannel->ChannelSetHeaderCellBackColor_SetTmrRecoveryTime")
        Return False
    End Function
    ''' <summary>
    ''' Returns 1 unless EnableScanMemory is True. Otherwise it returns column 0 of the first
    ''' ChannelDataTable row whose inclusive range in columns 1-2 holds iCh. For example, a row (3,
    ''' 10, 19) with iCh 12 gives 3, and if no range matches the result is 1.
    ''' </summary>
    Public Function Ch148To140(ByVal iCh As Integer) As Integer
        Dim iGroup As Integer = 1
        If EnableScanMemory = True Then
            Dim j As Integer
            For j = 0 To ChannelDataTable.GetLength(0) - 1
                If ChannelDataTable(j, 1) <= iCh And iCh <= ChannelDataTable(j, 2) Then
                    iGroup = ChannelDataTable(j, 0)
                    Exit For
                End If
            Next j
        End If
        Ch148To140 = iGroup
    End Function

End Module
