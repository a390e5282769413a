' Keeps the channel grid and the radio memory image in step after frequency edits. ApplyCellEdit
' writes an edited RxFreq or TxFreq cell, detects a real Rx change by comparing the stored
' frequency bytes, copies Rx to Tx when the row's follow flag is 1, and calls ResetChannelRecord
' for a newly filled row. ClearInvalidRecords uses IsValidFrequencyAt to find empty records and
' resets empty records and unmarked blocks to 255, reading marker bytes in the same blocks
' GetRecordFlag uses. Other routines gate the dealer-code combo through an INI file, pick
' ScanModule.ScanCount by model and colour row headers for a timed restore. Option Compare Text
' makes string comparisons here ignore case.
Option Compare Text

Partial Module RadioConfig

    ''' <summary>
    ''' Handles an edited cell at iRow, iCol; strPrevFre is the cell text before the edit, and a
    ''' non-numeric previous value marks a newly entered channel that needs default settings.
    ''' Returns True when done and False when a runtime error jumps to Label_Err. Columns other than
    ''' RxFreq and TxFreq fall straight through to True.
    ''' </summary>
    Public Function ApplyCellEdit(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPrevFre As String) As Boolean
        On Error GoTo Label_Err

        If ColumnNames(iCol) = "RxFreq" Then                         ' RxFreq 频道标题
            Dim bChangeTxFreSign As Boolean            ' 接收改变 Tx 频率的标记
            Dim bBand1 As Byte                         ' 备份频率
            Dim bBand2 As Byte                         ' 备份频率
            Dim bBand3 As Byte                         ' 备份频率
            Dim bBand4 As Byte                         ' 备份频率
            Dim iTxFreCtl As Integer                   ' Tx 是否随 Rx 变化标记

            ' OrElse keeps CLng from running on non-numeric text. A non-numeric, empty or zero
            ' RxFreq empties every column up to the first blank column name, in both the value
            ' array and the visible grid, before the cleared Rx value is written to memory.
            If Not IsNumeric(DelayUtil.GridValues(iRow, iCol)) OrElse CLng(DelayUtil.GridValues(iRow, iCol)) = 0 Then   ' RxFreq 不是数值、为空或者0
                For iCol2 As Integer = 0 To ColumnNames.Count - 1      ' 赋空值
                    If (ColumnNames(iCol2) = "") Then Exit For
                    DelayUtil.GridValues(iRow, iCol2) = ""
                    frmChannel.dgvChInfo(iCol2, iRow).Value = DelayUtil.GridValues(iRow, iCol2)
                Next iCol2

                Call WriteChannelFrequency(iRow, iCol, ColumnNames(iCol))
                Call ShowChannelFrequency(iRow, iCol, "RxFreq")           ' 刷新 RxFreq 频道颜色
            Else                                              ' RxFreq 不空或者0
                ' 查看  Tx 频率是否修改：
                Dim i As Integer
                ' Each row owns RecordStride bytes starting at BaseOffset; with a stride of 16,
                ' row 3 would start at BaseOffset + 48. The first four bytes are copied before the
                ' write so that a change can be detected afterwards.
                i = iRow * RecordStride + BaseOffset     ' 设置中的通道地址（数据量的起始地址）
                bBand1 = RadioMemory.MemoryData(i + 0)              ' 备份频率  10Hz，1Hz
                bBand2 = RadioMemory.MemoryData(i + 1)              ' 备份频率 1KHz，100Hz
                bBand3 = RadioMemory.MemoryData(i + 2)              ' 备份频率 100MHz，10MHz
                bBand4 = RadioMemory.MemoryData(i + 3)              ' 备份频率 GHz，100MHz

                Call WriteChannelFrequency(iRow, iCol, ColumnNames(iCol))

                ' 查看  Tx 频率是否修改：
                bChangeTxFreSign = False
                ' Tx counts as changed only if at least one of the four bytes differs after the
                ' write; retyping the same frequency leaves them equal, so Tx is not overwritten.
                If ((bBand1 <> RadioMemory.MemoryData(i + 0)) Or (bBand2 <> RadioMemory.MemoryData(i + 1)) Or (bBand3 <> RadioMemory.MemoryData(i + 2)) Or (bBand4 <> RadioMemory.MemoryData(i + 3))) Then bChangeTxFreSign = True

                ' 判断 Tx 频率是否随着 Rx 频率变化控制标记
                iTxFreCtl = LookupTableTwo(iRow)
                ' LookupTableTwo returning 1 means Tx follows Rx. The column right after RxFreq is
                ' written under the name TxFreq, so that column order must hold.
                If (bChangeTxFreSign = True) And (iTxFreCtl = 1) Then
                    DelayUtil.GridValues(iRow, iCol + 1) = DelayUtil.GridValues(iRow, iCol)
                    Call WriteChannelFrequency(iRow, iCol + 1, "TxFreq")
                End If

                ' 处理收发频率
                Call ShowChannelFrequency(iRow, iCol, "RxFreq")     ' 刷新 RxFreq 频道颜色
                ' Tx is repainted only when it was actually copied, under the same condition as
                ' above.
                If (bChangeTxFreSign = True) And (iTxFreCtl = 1) Then Call ShowChannelFrequency(iRow, iCol + 1, "TxFreq")
                ' The reset runs after the frequency bytes were written, and it keeps the first
                ' eight bytes of the record.
                If Not IsNumeric(strPrevFre) Then ResetChannelRecord(iRow, iCol, iTxFreCtl)                                     ' 人工填写新频率
            End If

            ' 处理频道连表
            If MinChannelCount > 3 Then
                ' 如果连表名称区域在第 4 或更后
                Call AppStartup.ApplyLinkTable(DelayUtil.GridValues(iRow, MinChannelCount), iRow)           ' 处理连表
            End If

        ElseIf ColumnNames(iCol) = "TxFreq" Then                 ' TxFreq 频道标题
            ' For a TxFreq edit the value is written and recoloured first; the checks below then
            ' fix up the CtdcsColumn2 cell of the row.
            Call WriteChannelFrequency(iRow, iCol, ColumnNames(iCol))
            Call ShowChannelFrequency(iRow, iCol, "TxFreq")       ' 刷新 TxFreq 频道颜色
            ' Clearing Tx also empties the CtdcsColumn2 cell and pushes that empty value through
            ' ApplyCtdcsValue and ShowCtdcsTone.
            If DelayUtil.GridValues(iRow, iCol) = "" Then             ' Tx 的值为空
                DelayUtil.GridValues(iRow, CtdcsColumn2) = ""                   ' 相关区域的消息内容改变为空
                Call ApplyCtdcsValue(iRow, CtdcsColumn2, "CtdcsEnc")       ' 将表格相关设置数据恢复到未修改状态
                Call ShowCtdcsTone(iRow, CtdcsColumn2, "CtdcsEnc")       ' 将表格相关指定频道区域的背景色恢复到未修改状态

            ElseIf Not IsNumeric(strPrevFre) Then            ' 人工填写新频率
                ' A Tx typed into a previously non-numeric cell takes its CtdcsColumn2 value from
                ' CtdcsColumn in the same row; a change from one numeric Tx to another leaves
                ' CtdcsColumn2 untouched.
                DelayUtil.GridValues(iRow, CtdcsColumn2) = DelayUtil.GridValues(iRow, CtdcsColumn)      ' 相关区域的消息内容改变为新值

                ApplyCtdcsValue(iRow, CtdcsColumn2, "CtdcsEnc")       ' 将表格相关设置数据恢复到未修改状态
                ShowCtdcsTone(iRow, CtdcsColumn2, "CtdcsEnc")       ' 将表格相关指定频道区域的背景色恢复到未修改状态
            End If
        End If

        ' The explicit return keeps normal flow from running into the error handler below.
        Return True

Label_Err:
        ' Reached only through On Error; it logs a fixed tag and reports failure.
        AppLogger.LogError("Ch050->CheckChangeCh")
        Return False
    End Function

    ' ====================================================================
    ' 函数编号：图像实施 1.0.7.3
    ' 函数功能：Rx,Tx 范围被改变时，处理相关区域数据
    ' 输入参数： 1. 修改行号
    '            2. 修改列号
    '            3. 收发频率是否随着变化 1--随着变化，2--不随着变化
    ' 输出参数：    无
    ' 返 回 值：    True
    ' ====================================================================
    Public Function ResetChannelRecord(ByVal iRow As Integer, ByVal iCol As Integer, ByVal iTxFreCtl As Integer) As Boolean
        ' 初始化通道信息及M7435区域
        For iBaseTmp As Integer = 8 To RecordStride - 1
            ' Bytes 8 to RecordStride - 1 of the row's record are set to 255; bytes 0 to 7 are
            ' kept, and these include the four Rx bytes that ApplyCellEdit just wrote.
            RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + iBaseTmp) = 255
        Next iBaseTmp

        ' Fixed starting values for bytes 12 to 15 replace the 255 fill; byte 13 then has its bits
        ' adjusted by BandwidthMode and PowerLevel below.
        RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 12) = &H0
        RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) = &H30
        RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 14) = &H8
        RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 15) = &H0

        Dim iM8855Addr As Integer
        ' Each row also has a 16-byte block at GroupDataStart + iRow * 16, and this whole block is
        ' reset to 255.
        iM8855Addr = GroupDataStart + iRow * 16
        For iBaseTmp As Integer = 0 To 15
            RadioMemory.MemoryData(iM8855Addr + iBaseTmp) = 255
        Next iBaseTmp

        ' 处理宽窄带
        If BandwidthMode = "N" Then
            ' Byte 13 starts as &H30. With BandwidthMode N, And &HEF clears bit 4, which gives
            ' &H20.
            RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) = RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) And &HEF ' 将窄带位清零
        End If

        ' 处理低中高功率
        If PowerLevel = "L" Then
            ' Trace for byte 13: L clears bits 5 and 6, so &H30 becomes &H10, or &H20 becomes 0
            ' after N. M clears those bits and then sets bit 6, so &H30 becomes &H50 and &H20
            ' becomes &H40. Any other PowerLevel leaves bits 5 and 6 as they are.
            RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) = RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) And &H9F ' 将中高功率位清零
        ElseIf PowerLevel = "M" Then
            RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) = RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) And &H9F ' 将中高功率位清零
            RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) = RadioMemory.MemoryData(iRow * RecordStride + BaseOffset + 13) Or 64      ' 将中功率位设置为1
        End If

        ' 处理连表
        AppStartup.UpdateLinkTable(iRow)

        ' 通道信息换算到对应的表格各区域
        Dim strNameCol As String
        ' Walks the column names up to the "#*#@" sentinel and refills every column of the row.
        ' The clearing loop in ApplyCellEdit stops at an empty name, but this loop stops only at
        ' the sentinel. The RxFreq column is skipped, so the value just entered survives.
        For iCol2 As Integer = 0 To ColumnNames.Count - 1
            If ColumnNames(iCol2) = "#*#@" Then Exit For
            strNameCol = ColumnNames(iCol2)
            Select Case strNameCol
                Case "RxFreq"
                Case "TxFreq"                                  ' Tx 频率是否随着 Rx 而变化控制标记
                    If (iTxFreCtl = 1) Then
                        ' iCol is the RxFreq column passed in by the caller, so Tx receives the
                        ' same text when the follow flag is 1.
                        DelayUtil.GridValues(iRow, iCol2) = DelayUtil.GridValues(iRow, iCol) ' 补充：相关区域的消息内容改变为新值
                        Call WriteChannelFrequency(iRow, iCol2, ColumnNames(iCol2))
                        Call ShowChannelFrequency(iRow, iCol2, ColumnNames(iCol2))       ' 刷新相关表格区域颜色
                    End If
                Case Else                                                                                ' 不是原始数据区域
                    ' Every other column gets its default from GetDefaultOptionValue by column
                    ' name. The two Ctdcs columns go through their own apply and display routines,
                    ' and all other columns go through ApplyChannelParameter and
                    ' ShowChannelDataCell.
                    DelayUtil.GridValues(iRow, iCol2) = GetDefaultOptionValue(strNameCol)
                    If strNameCol = "CtdcsDec" Then
                        Call ApplyCtdcsValue(iRow, iCol2, "CtdcsDec")     ' 将表格相关设置数据恢复到未修改状态
                        Call ShowCtdcsTone(iRow, iCol2, "CtdcsDec")     ' 将表格相关指定频道区域的背景色恢复到未修改状态
                    ElseIf strNameCol = "CtdcsEnc" Then
                        Call ApplyCtdcsValue(iRow, iCol2, "CtdcsEnc")     ' 将表格相关设置数据恢复到未修改状态
                        Call ShowCtdcsTone(iRow, iCol2, "CtdcsEnc")     ' 将表格相关指定频道区域的背景色恢复到未修改状态
                    Else
                        Call ApplyChannelParameter(iRow, iCol2, strNameCol)      ' 将表格相关设置数据恢复到未修改状态
                        Call ShowChannelDataCell(iRow, iCol2, strNameCol)     ' 将表格相关指定频道区域的背景色恢复到未修改状态
                    End If
            End Select
        Next iCol2

        ' Always returns True. There is no handler here, so a runtime error passes up to the
        ' caller, where ApplyCellEdit's On Error handler catches it.
        Return True
    End Function

    ' ====================================================================
    ' 函数编号：图像实施 1.0.8.1
    ' 函数功能：检查通道是空通道还是已编程通道
    ' 输入参数：   1. 通道地址
    ' 输出参数：    无
    ' 返 回 值：    True --非空通道
    ' ====================================================================
    Public Function IsValidFrequencyAt(ByVal iAddr As Integer) As Boolean
        On Error GoTo Label_Err
        Dim sCh As String               ' 给定通道数值字符串
        Dim lngCh As Long               ' 给定通道数值

        ' Each of the four bytes must be at most 153 (&H99), and the byte at iAddr + 3 must also
        ' be nonzero. A record filled with 255 therefore fails at this point.
        If RadioMemory.MemoryData(iAddr + 3) > 153 Or RadioMemory.MemoryData(iAddr + 3) <= 0 _
            Or RadioMemory.MemoryData(iAddr + 2) > 153 Or RadioMemory.MemoryData(iAddr + 1) > 153 Or RadioMemory.MemoryData(iAddr + 0) > 153 Then Return False
        Dim sCh0 As String = DelayUtil.ByteToHex(RadioMemory.MemoryData(iAddr + 0))
        Dim sCh1 As String = DelayUtil.ByteToHex(RadioMemory.MemoryData(iAddr + 1))
        Dim sCh2 As String = DelayUtil.ByteToHex(RadioMemory.MemoryData(iAddr + 2))
        ' The hex text of the bytes is joined from iAddr + 3 down to iAddr + 0, so the byte at the
        ' highest address supplies the leading digits of the number.
        sCh = DelayUtil.ByteToHex(RadioMemory.MemoryData(iAddr + 3)) + sCh2 + sCh1 + sCh0
        ' Text that IsNumeric rejects makes the channel count as empty. An example is a byte like
        ' &H1A (26), which passes the 153 limit but contributes a letter digit.
        If IsNumeric(sCh) = False Then Return False

        ' CDbl and then CLng turn the decimal text into the value that IsFrequencyInRange judges,
        ' and its result is returned.
        lngCh = CLng(CDbl(sCh))
        Return (IsFrequencyInRange(lngCh))

Label_Err:
        ' Any runtime error, such as an address beyond MemoryData, makes the channel count as
        ' empty.
        Return False
    End Function

    ' ====================================================================
    ' 函数编号：010404
    ' 函数功能：整理数据量：清除空通道及无效标记对应的数据区域
    ' 输入参数：   无
    ' 输出参数：    True  成功
    ' 备    注：将相关数据量更新为未修改方式。
    ' ====================================================================
    Public Function ClearInvalidRecords() As Boolean
        Dim iStep As Integer
        Dim iStepAddr As Integer
        Dim iAddr As Integer
        Dim iM8855Addr As Integer

        ' Both branches walk every record from BaseOffset to ChInfoEnd in RecordStride steps, with
        ' iStep as the row index. They differ in the per-row block size (256 or 512 bytes), in the
        ' second row range and in where the keep-marker sits.
        If ModelCode = "LYCG003" Then
            ' ------------------------------------------------------- 将空通道对应的信息区域置为未修改状态
            iStep = 0
            For iStepAddr = BaseOffset To ChInfoEnd Step RecordStride
                If IsValidFrequencyAt(iStepAddr) = False Then   ' 空通道
                    ' iAddr recomputed from iStep is the same address as iStepAddr.
                    iAddr = BaseOffset + iStep * RecordStride

                    ' 初始化通道信息及M7435区域
                    For iBaseTmp As Integer = 0 To RecordStride - 1
                        ' An empty channel gets its whole record, its 16-byte group block and any
                        ' per-row block reset to 255.
                        RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                    Next iBaseTmp

                    iM8855Addr = GroupDataStart + iStep * 16
                    For iBaseTmp As Integer = 0 To 15
                        RadioMemory.MemoryData(iM8855Addr + iBaseTmp) = 255
                    Next iBaseTmp

                    ' 初始化 M7435 相关位置
                    ' 单字地址复位
                    If iStep <= &HF Then
                        ' Rows 0 to &HF own a 256-byte block at ACtdcsWaveAddr; row 3, for
                        ' example, starts at ACtdcsWaveAddr + 768.
                        iAddr = ACtdcsWaveAddr + iStep * 256
                        For iBaseTmp As Integer = 0 To 255
                            RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If

                    ' 双字地址复位
                    If &H80 <= iStep And iStep <= &H8F Then
                        ' Rows &H80 to &H8F own a block at ACtdcsWaveEnd; row &H83 starts at
                        ' ACtdcsWaveEnd + 3 * 256. Rows outside both ranges have no such block.
                        iAddr = ACtdcsWaveEnd + (iStep - &H80) * 256
                        For iBaseTmp As Integer = 0 To 255
                            RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If

                Else  ' 已编程通道
                    iM8855Addr = GroupDataStart + iStep * 16
                    ' A programmed channel keeps its group block only when byte 3 or byte 8 holds
                    ' &H5A. Otherwise bytes 3 to 15 are reset, while bytes 0 to 2 are kept either
                    ' way.
                    If RadioMemory.MemoryData(iM8855Addr + 3) <> &H5A And RadioMemory.MemoryData(iM8855Addr + 8) <> &H5A Then
                        For iBaseTmp As Integer = 3 To 15
                            RadioMemory.MemoryData(iM8855Addr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If

                    ' 初始化 M7435 相关位置
                    ' 单字地址复位
                    If iStep <= &HF Then
                        iAddr = ACtdcsWaveAddr + iStep * 256
                        ' The per-row block is kept when its first byte is &H5A, which is the byte
                        ' GetRecordFlag reads and writes for this model code.
                        If RadioMemory.MemoryData(iAddr + 0) <> &H5A Then
                            For iBaseTmp As Integer = 0 To 255
                                RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                            Next iBaseTmp
                        End If
                    End If

                    ' 双字地址复位
                    If &H80 <= iStep And iStep <= &H8F Then
                        iAddr = ACtdcsWaveEnd + (iStep - &H80) * 256
                        If RadioMemory.MemoryData(iAddr + 0) <> &H5A Then
                            For iBaseTmp As Integer = 0 To 255
                                RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                            Next iBaseTmp
                        End If
                    End If
                End If
                ' iStep counts records, so it stays the row index that matches iStepAddr.
                iStep = iStep + 1
            Next iStepAddr
        Else
            ' ------------------------------------------------------- 将空通道对应的信息区域置为未修改状态
            iStep = 0
            For iStepAddr = BaseOffset To ChInfoEnd Step RecordStride
                If IsValidFrequencyAt(iStepAddr) = False Then   ' 空通道
                    iAddr = BaseOffset + iStep * RecordStride

                    ' 初始化通道信息及M7435区域
                    For iBaseTmp As Integer = 0 To RecordStride - 1
                        RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                    Next iBaseTmp

                    iM8855Addr = GroupDataStart + iStep * 16
                    For iBaseTmp As Integer = 0 To 15
                        RadioMemory.MemoryData(iM8855Addr + iBaseTmp) = 255
                    Next iBaseTmp

                    ' 初始化 M7435 相关位置
                    ' 单字地址复位
                    If iStep <= &HF Then
                        ' Blocks here are 512 bytes, so row 2 starts at ACtdcsWaveAddr + 1024.
                        iAddr = ACtdcsWaveAddr + iStep * 512
                        For iBaseTmp As Integer = 0 To 511
                            RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If

                    ' 双字地址复位
                    If BankOffset <= iStep And iStep <= BankOffset + 15 Then
                        ' The second range is BankOffset to BankOffset + 15 instead of a fixed
                        ' &H80; row BankOffset + 1, for example, starts at ACtdcsWaveEnd + 512.
                        iAddr = ACtdcsWaveEnd + (iStep - BankOffset) * 512
                        For iBaseTmp As Integer = 0 To 511
                            RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If
                Else  ' 已编程通道
                    iM8855Addr = GroupDataStart + iStep * 16
                    If RadioMemory.MemoryData(iM8855Addr + 3) <> &H5A And RadioMemory.MemoryData(iM8855Addr + 8) <> &H5A Then
                        For iBaseTmp As Integer = 3 To 15
                            RadioMemory.MemoryData(iM8855Addr + iBaseTmp) = 255
                        Next iBaseTmp
                    End If

                    ' 初始化 M7435 相关位置
                    ' 单字地址复位
                    If iStep <= &HF Then
                        iAddr = ACtdcsWaveAddr + iStep * 512

                        ' A block survives only if byte 510 is &H5A and the high nibble of byte
                        ' 511 is 3, which is the same test GetRecordFlag uses to report a set
                        ' flag. A byte 511 of &H35 passes, but &H05 does not.
                        If (RadioMemory.MemoryData(iAddr + 512 - 2) <> &H5A) Or ((RadioMemory.MemoryData(iAddr + 512 - 1) And &HF0) <> &H30) Then
                            For iBaseTmp As Integer = 0 To 511
                                RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                            Next iBaseTmp
                        End If
                    End If

                    ' 双字地址复位
                    If BankOffset <= iStep And iStep <= BankOffset + 15 Then
                        iAddr = ACtdcsWaveEnd + (iStep - BankOffset) * 512

                        If (RadioMemory.MemoryData(iAddr + 512 - 2) <> &H5A) Or ((RadioMemory.MemoryData(iAddr + 512 - 1) And &HF0) <> &H30) Then
                            For iBaseTmp As Integer = 0 To 511
                                RadioMemory.MemoryData(iAddr + iBaseTmp) = 255
                            Next iBaseTmp
                        End If
                    End If
                End If
                iStep = iStep + 1
            Next iStepAddr
        End If
        ' Always returns True.
        Return (True)
    End Function

    ' ====================================================================
    ' 函数编号：图像实施 1.0.8.3
    ' 函数功能：获取或设置 M7435 中频点控制字的标记
    ' 输入参数：    1. 行号，2. 功能码 0 --获取标记， 1 --清除标记
    '                                   2 -- 设置标记
    ' 输出参数：    无
    ' 返 回 值： 1 -- 有标记 / 设置完成
    '            0 -- 无标记
    '            2 -- 不适用
    ' ====================================================================
    Public Function GetRecordFlag(ByVal iRow As Integer, ByVal iGs As Integer) As Integer
        Dim iAddr As Integer        ' M7435 中频点控制字起始存储地址
        Dim iCni As Integer         ' 返回值
        ' For the LYCG003 model code the flag is byte 0 of a 256-byte block and applies only when
        ' byte 1 is &H30 or &H31. ModelVariant 2 adds rows &H80 to &H8F to rows 0 to &HF.
        If ModelCode = "LYCG003" Then
            If ModelVariant = "2" Then
                ' 双字节
                ' ------------------------------------------------------- 双字地址码
                If iRow < &H10 Then
                    iAddr = ACtdcsWaveAddr + iRow * 256
                ElseIf &H80 <= iRow And iRow < &H90 Then
                    iAddr = ACtdcsWaveEnd + (iRow - &H80) * 256
                Else
                    ' Rows without a block return 2 without touching memory.
                    iCni = 2
                    GoTo Label_EndA
                End If
            Else
                ' 单字节
                ' ------------------------------------------------------- 单字地址码
                If iRow < &H10 Then
                    iAddr = ACtdcsWaveAddr + iRow * 256
                Else
                    iCni = 2
                    GoTo Label_EndA
                End If
            End If

            If (RadioMemory.MemoryData(iAddr + 1) = &H30) Or (RadioMemory.MemoryData(iAddr + 1) = &H31) Then
                If iGs = 0 Then ' 如果是功能码为 0 时
                    ' A query returns 1 when byte 0 is &H5A and 0 otherwise.
                    If RadioMemory.MemoryData(iAddr + 0) = &H5A Then iCni = 1 Else iCni = 0
                    GoTo Label_EndA
                End If

                ' Code 1 writes &HFF and any other nonzero code writes &H5A; in both cases the
                ' function goes on to return 1.
                If iGs = 1 Then ' 如果是功能码为 1 时
                    RadioMemory.MemoryData(iAddr + 0) = &HFF
                Else              ' 如果是功能码为 2 时
                    RadioMemory.MemoryData(iAddr + 0) = &H5A
                End If
            Else
                iCni = 2
                GoTo Label_EndA
            End If
        Else
            ' Other models use 512-byte blocks for rows 0 to &HF and for rows BankOffset to
            ' BankOffset + 15; row BankOffset + 4, for example, maps to ACtdcsWaveEnd + 2048.
            If iRow < &H10 Or ((BankOffset + &H0 <= iRow) And (iRow < BankOffset + &H10)) Then
                If iRow < &H10 Then
                    iAddr = ACtdcsWaveAddr + iRow * 512
                Else
                    iAddr = ACtdcsWaveEnd + (iRow - BankOffset) * 512
                End If

                ' Byte 510 must be &H5A before the flag is read or changed. If it is not, the
                ' function returns 2 and writes nothing, so this path cannot create a flag in a
                ' block without that marker.
                If RadioMemory.MemoryData(iAddr + 512 - 2) = &H5A Then
                    If iGs = 0 Then ' 如果是功能码为 0 时
                        If (RadioMemory.MemoryData(iAddr + 512 - 1) And &HF0) = &H30 Then iCni = 1 Else iCni = 0
                        GoTo Label_EndA
                    End If
                    ' The flag sits in the high nibble of byte 511 and the low nibble is
                    ' preserved. For &H37, clearing gives &H07 and code 2 restores &H37; code 1
                    ' leaves it cleared, so a later query returns 0.
                    RadioMemory.MemoryData(iAddr + 512 - 1) = RadioMemory.MemoryData(iAddr + 512 - 1) And &HF
                    If iGs = 2 Then ' 如果是功能码为 2 时
                        RadioMemory.MemoryData(iAddr + 512 - 1) = RadioMemory.MemoryData(iAddr + 512 - 1) Or &H30
                    End If
                Else
                    iCni = 2
                    GoTo Label_EndA
                End If
            Else
                iCni = 2
                GoTo Label_EndA
            End If
        End If

        ' Reached only after a clear or a set, so those calls return 1.
        iCni = 1
Label_EndA:

        Return (iCni)
    End Function

    ''' <summary>
    ''' When IsRadioCheckEnabled is set, clears the row's flag through GetRecordFlag code 1, stores
    ''' "0" in the CtdcsCrackIndex column and shows resource text 754 in that grid cell. The flag
    ''' result is ignored, and 1 is always returned.
    ''' </summary>
    Function ResetZoneColumn(ByVal iRow As Integer) As Integer
        ' 断码
        If IsRadioCheckEnabled Then
            Call GetRecordFlag(iRow, 1)
            DelayUtil.GridValues(iRow, CtdcsCrackIndex) = "0"
            frmChannel.dgvChInfo(CtdcsCrackIndex, iRow).Value = ResourceStrings.Texts(754)
        End If
        Return 1
    End Function

    '跳码
    Public Function UpdateDealerCodeAccess(ByVal bytDealerCode As Byte) As Boolean
        ' The combo starts disabled and is enabled only at the end, when a matching code and
        ' password are found; every other path leaves it disabled.
        My.Forms.frmSmRwCode.cboDealerPsd.Enabled = False
        Dim bIsFindDealerCode As Boolean = False
        Dim iInd1 As Integer
        Dim bytDealerCodeTmp As Byte
        Dim strDealerCodeTmp As String
        Dim strDealerPsdTmp As String
        Dim strFilePath As String

        ' Each ChannelCodes entry begins with a two-character hex dealer code; an entry starting
        ' "A3" parses as 163 through Val with the &H prefix. Exit For leaves iInd1 on the matching
        ' entry, and the code below reads that entry.
        For iInd1 = 0 To ChannelCodes.Count - 1
            strDealerCodeTmp = Mid(ChannelCodes(iInd1), 1, 2)
            bytDealerCodeTmp = Val("&H" + strDealerCodeTmp)
            If bytDealerCodeTmp = bytDealerCode Then
                bIsFindDealerCode = True
                Exit For
            End If
        Next iInd1

        If bIsFindDealerCode = True Then
            ' 检查路径是否存在，不存在就创建
            strFilePath = "C:\RadioSoft\"
            ' Both folder levels are created if they are missing, before the INI file path is
            ' used.
            If System.IO.Directory.Exists(strFilePath) = False Then My.Computer.FileSystem.CreateDirectory(strFilePath)

            strFilePath = "C:\RadioSoft\PcSoftFile\"
            If System.IO.Directory.Exists(strFilePath) = False Then My.Computer.FileSystem.CreateDirectory(strFilePath)

            strDealerCodeTmp = DelayUtil.ByteToHex(bytDealerCodeTmp)

            ' 比较经销商密码是否提示
            strDealerPsdTmp = Mid(ChannelCodes(iInd1), 4, 6)
            strFilePath = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            ' Characters 4 to 9 of the matching entry are the expected password. The value stored
            ' under the dealer code key in the DealerCode section is read with an empty default
            ' and must equal it, ignoring case under Option Compare Text.
            If SettingsStore.ReadIniValue("DealerCode", strDealerCodeTmp, "", strFilePath) = strDealerPsdTmp Then
                ' 解除限制
                My.Forms.frmSmRwCode.cboDealerPsd.Enabled = True
            End If
        End If

        Return True
    End Function

    ' ====================================================================
    ' 函数编号：执行 开关 1.0.8.8
    ' 函数功能：获取输入的机型密码后，保存密码，搜索相关密码对应的经销商编号。
    '           如果找到，更新跳码数据量相关数据。
    ' 输入参数：    密码
    ' 输出参数：    无
    ' 返 回 值：    True
    ' 备    注：增加密码
    ' ====================================================================
    Public Function ApplyDealerPassword(ByVal strPsd As String) As Boolean
        Dim iInd1 As Integer
        Dim bIsFindPsd As Boolean = False
        Dim strFilePath As String
        Dim strDealerCodeTmp As String

        ' Only six-character numeric input is searched for; any other input goes straight to the
        ' wrong-password message.
        If Len(strPsd) = 6 And IsNumeric(strPsd) Then
            For iInd1 = 0 To ChannelCodes.Count - 1
                If Mid(ChannelCodes(iInd1), 4, 6) = strPsd Then
                    bIsFindPsd = True
                    Exit For
                End If
            Next iInd1
        End If

        If bIsFindPsd = True Then
            ' 检查路径是否存在，不存在就创建
            strFilePath = "C:\RadioSoft\"
            If System.IO.Directory.Exists(strFilePath) = False Then My.Computer.FileSystem.CreateDirectory(strFilePath)

            strFilePath = "C:\RadioSoft\PcSoftFile\"
            If System.IO.Directory.Exists(strFilePath) = False Then My.Computer.FileSystem.CreateDirectory(strFilePath)

            ' 保存密码到 ini 文件
            strDealerCodeTmp = DelayUtil.ByteToHex(CByte(Val("&H" + Mid(ChannelCodes(iInd1), 1, 2))))
            strFilePath = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            ' The dealer code taken from the entry's first two hex characters becomes the INI key,
            ' and the password becomes its value. This write must come before
            ' UpdateDealerCodeAccess, which reads the same kind of key back.
            SettingsStore.WriteIniValue("DealerCode", strDealerCodeTmp, strPsd, strFilePath)

            ' The dealer code byte is read at a model-dependent distance below AppAddrEnd: 239
            ' bytes for LYCG003 and 11 for other models. The combo is then enabled only if that
            ' byte matches a ChannelCodes entry whose saved password equals the one in that entry.
            If ModelCode = "LYCG003" Then
                Call UpdateDealerCodeAccess(RadioMemory.MemoryData(AppAddrEnd - 224 - 15 + 0))
            Else
                Call UpdateDealerCodeAccess(RadioMemory.MemoryData(AppAddrEnd - 11 + 0))
            End If

            MsgBox("启用经销商编号修改成功! " + strDealerCodeTmp, vbOKOnly, ResourceStrings.Texts(70))
        Else
            MsgBox("密码错误!", vbCritical + vbOKOnly, ResourceStrings.Texts(70))
        End If
        ' Returns True whether or not the password matched.
        Return True
    End Function

    Public Function IsZoneModelValid(ByVal strZoneModelCode As String) As Boolean
        Return (True)
    End Function

    ' ====================================================================
    ' 函数编号：图像实施 1.0.8.8
    ' 函数功能：根据机型，指定相应的通道数量上限
    ' 输入参数：   无
    ' 输出参数：    真--成功
    ' ====================================================================
    Public Function SetChannelLimitFromModel() As Boolean
        ' And binds tighter than Or, so each ModelId and revision test forms one pair, and the
        ' first matching branch sets ScanModule.ScanCount. For example, ModelId 176 with revision
        ' 18 takes 80 here, even though the broader 176 test further down would give &HFA.
        If VersionCheck.ModelId = 191 And (VersionCheck.ModelRevision And &H3F) = 19 _
            Or VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 33 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 18 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 29 Then
            ' Most revision tests first mask with &H3F, which drops bits 6 and 7. Revision &H5D
            ' becomes &H1D (29), so ModelId 176 with &H5D also lands here.
            ScanModule.ScanCount = 80
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 23 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 30 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 46 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 62 Then
            ScanModule.ScanCount = 32
        ElseIf VersionCheck.ModelId = 191 And (VersionCheck.ModelRevision And &H3F) = 21 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 191 And (VersionCheck.ModelRevision And &H3F) = 26 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 20 _
            Or VersionCheck.ModelId = 191 And (VersionCheck.ModelRevision And &H3F) = 24 Then
            ScanModule.ScanCount = 16
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 19 _
            Or VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 28 Then
            ScanModule.ScanCount = &HC8
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 27 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 24 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 45 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 25 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F) = 34 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H30 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 20 Then
            ScanModule.ScanCount = &HA0
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 19 Then
            ScanModule.ScanCount = &HA0
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F) = 21 Then
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 200 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 Then
            ScanModule.ScanCount = &HC7
        ElseIf VersionCheck.ModelId = 208 And (VersionCheck.ModelRevision And &H3F) = 18 Then
            ScanModule.ScanCount = 80
        ElseIf VersionCheck.ModelId = 180 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 185 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 186 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 187 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 188 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 191 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 114 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 194 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 194 And (VersionCheck.ModelRevision And &HF0) = &H20 _
            Or VersionCheck.ModelId = 195 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 192 And VersionCheck.ModelRevision = 18 _
            Or VersionCheck.ModelId = 193 And VersionCheck.ModelRevision = 18 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H20 _
            Or VersionCheck.ModelId = 176 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H30 _
            Or VersionCheck.ModelId = 177 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 178 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 175 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 184 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H10 _
            Or VersionCheck.ModelId = 196 And (VersionCheck.ModelRevision And &H3F And &HF0) = &H30 _
           Then
            ' Tests in the list above that lack the &H3F mask, such as ModelId 180 with And &HF0,
            ' also compare bits 6 and 7, so revision &H50 does not count as &H10 there.
            ScanModule.ScanCount = &HFA
        ElseIf VersionCheck.ModelId = 115 And ((VersionCheck.ModelRevision And &HF0) = &H10 Or (VersionCheck.ModelRevision And &HF0) = &H20) Then
            ScanModule.ScanCount = &H2
        ElseIf VersionCheck.ModelId = 106 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = 113 And (VersionCheck.ModelRevision And &HF0) = &H10 Then
            ScanModule.ScanCount = &H10
        ElseIf VersionCheck.ModelId = &HBD And VersionCheck.ModelRevision = &H21 Then
            ScanModule.ScanCount = &H10
        ElseIf VersionCheck.ModelId = &HBD And VersionCheck.ModelRevision = &H22 Then
            ScanModule.ScanCount = &H16
        ElseIf VersionCheck.ModelId = &H67 And &H12 = VersionCheck.ModelRevision Then
            ScanModule.ScanCount = &H80
        ElseIf VersionCheck.ModelId = &H69 And (VersionCheck.ModelRevision And &HF0) = &H20 Then
            ScanModule.ScanCount = 80
        ElseIf VersionCheck.ModelId = &H66 And VersionCheck.ModelRevision = &H16 _
            Or VersionCheck.ModelId = &H66 And VersionCheck.ModelRevision = &H89 Then
            ScanModule.ScanCount = &H60
        ElseIf VersionCheck.ModelId = &H65 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &H6C And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &H6D And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &H70 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &HAD And VersionCheck.ModelRevision = &H11 Then
            ScanModule.ScanCount = 99
        ElseIf VersionCheck.ModelId = &HAE And VersionCheck.ModelRevision = &H13 Then
            ScanModule.ScanCount = 32
        ElseIf VersionCheck.ModelId = &H76 And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &HAB And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &HAC And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &HAE And (VersionCheck.ModelRevision And &HF0) = &H10 _
            Or VersionCheck.ModelId = &HAE And (VersionCheck.ModelRevision And &HF0) = &H20 _
            Or VersionCheck.ModelId = &HAE And (VersionCheck.ModelRevision And &HF0) = &H30 _
            Or VersionCheck.ModelId = &HAE And (VersionCheck.ModelRevision And &HF0) = &H40 _
            Or VersionCheck.ModelId = &HAB And VersionCheck.ModelRevision = &H21 _
            Or VersionCheck.ModelId = &HAD And VersionCheck.ModelRevision = &H12 _
            Or VersionCheck.ModelId = &HAD And VersionCheck.ModelRevision = &H21 _
            Or VersionCheck.ModelId = &HAA And (VersionCheck.ModelRevision And &HF0) = &H20 Then
            ScanModule.ScanCount = 16
        ElseIf ModelCode = "LYCG003" Then
            ' Unmatched models fall back in this order: LYCG003 takes BaseChannelCount, otherwise
            ' the first SegmentLengths entry is used when SegmentCount is positive, otherwise the
            ' count is 199.
            ScanModule.ScanCount = BaseChannelCount
        ElseIf SegmentCount > 0 Then
            ScanModule.ScanCount = SegmentLengths(0)
        Else
            ScanModule.ScanCount = 199
        End If

        Return (True)
    End Function

    ' ====================================================================
    ' 函数编号：图像实施 1.0.8.7
    ' 函数功能：设置标题行背景色
    ' 输入参数：   1. 标题行背景颜色
    '              2. 标题行的起始行号
    '              3. 标题行的最后行号
    ' 输出参数：    真--成功
    ' 备    注：显示，无响应
    ' ====================================================================
    Public Function SetHeaderColorRange(ByVal color As System.Drawing.Color, ByVal iRowFir As Integer, ByVal iRowLast As Integer) As Boolean
        Dim iRow As Integer             ' 行号
        ' Colours the header cell of every row from iRowFir to iRowLast inclusive. Nothing here
        ' restores the colours later, and with no handler a row outside the grid raises an error
        ' to the caller.
        For iRow = iRowFir To iRowLast
            frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor = color
        Next iRow

        Return True
    End Function

    ' ====================================================================
    ' 函数功能： 设置标题行背景色，并同时设置恢复时间
    ' 输入参数：    1. 标题行背景颜色
    '              2. 标题行行号
    '              3. 最大恢复时间
    ' 输出参数：    真--成功，假--失败
    ' ====================================================================
    Public Function SetHeaderCellBackColor(ByVal color As System.Drawing.Color, ByVal iRow As Integer, ByVal iMaxTime As Integer) As Boolean
        ' ColorIndices holds DGV_CHINFO_ROW_BASE + row for each highlighted row, and ColorPalette
        ' holds the colour to put back at the same index. AdjustModeStart is the next slot to
        ' fill.
        On Error GoTo Label_Err
        Dim iCol As Integer
        Dim clrRowOrig As System.Drawing.Color        ' 本行原本的颜色

        ' 查找本行是否有原本的颜色
        clrRowOrig = frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor
        ' If iRow is already highlighted, its current header colour is the highlight, so the
        ' colour saved in ColorPalette is used instead; otherwise the current colour counts as the
        ' original.
        For iCol = 0 To ColorIndices.Count - 1
            If ColorIndices(iCol) >= DGV_CHINFO_ROW_BASE Then                   ' 是通道行号
                If (ColorIndices(iCol) - DGV_CHINFO_ROW_BASE) = iRow Then         ' iRow 行信息找到
                    clrRowOrig = ColorPalette(iCol)                       ' 本行有原本的颜色
                End If
            End If
        Next iCol

        ' 颜色记录
        ColorPalette(AdjustModeStart) = clrRowOrig
        ' The original colour for iRow is stored in slot AdjustModeStart first. Then every tracked
        ' row is restored to its saved colour and its slot set to 0, which this check skips later
        ' as long as DGV_CHINFO_ROW_BASE is above 0.
        For iCol = 0 To ColorIndices.Count - 1
            If ColorIndices(iCol) >= DGV_CHINFO_ROW_BASE Then                   ' 是通道行号
                frmChannel.dgvChInfo.Rows(ColorIndices(iCol) - DGV_CHINFO_ROW_BASE).HeaderCell.Style.BackColor = ColorPalette(iCol)
                ColorIndices(iCol) = 0
            End If
        Next iCol

        frmChannel.dgvChInfo.Rows(iRow).HeaderCell.Style.BackColor = color
        ' The slot index advances and wraps to 0 past the end of ColorIndices; with 8 entries,
        ' slot 7 is followed by slot 0.
        ColorIndices(AdjustModeStart) = DGV_CHINFO_ROW_BASE + iRow
        AdjustModeStart = AdjustModeStart + 1
        If AdjustModeStart >= ColorIndices.Count Then AdjustModeStart = 0
        AdjustModeEnd = 0

        ' The timer is started at a 1000 ms interval only if it is not already running, so a
        ' running timer keeps its current interval.
        If frmChannel.tmrChannel_0.Enabled = False Then
            frmChannel.tmrChannel_0.Interval = 1000
            frmChannel.tmrChannel_0.Enabled = True
        End If

        ' A nonzero iMaxTime is used as given. A zero falls back to EncryptKeyNames(0) when that
        ' is numeric, and then to 30: "15" gives 15, while non-numeric text gives 30.
        ' AdjustModeStep receives the result.
        If iMaxTime = 0 AndAlso IsNumeric(EncryptKeyNames(0)) Then iMaxTime = CInt(EncryptKeyNames(0))
        If iMaxTime = 0 Then iMaxTime = 30

        AdjustModeStep = iMaxTime

        Return True

Label_Err:
        ' Logs any runtime error, such as a row outside the grid, and returns False.
        AppLogger.LogError("modChannel->ChannelSetHeaderCellBackColor_SetTmrRecoveryTime")
        Return False
    End Function

End Module
