' Keeps a table of voice-encryption entries (name, algorithm code, hex key) that is stored as
' fixed 64-byte records in the gbytMcuFlash byte image, and edits that table through the
' frmDmrVoiceEnc grid. LoadExtConfig uses ReadIni to read the region's start address, record limit
' and column layout from the DMR_ExtSet section. LoadEntriesFromBuffer then copies each record
' flagged &H5A that has a known algorithm into m_Entries, and RefreshGridRows draws that array.
' Add, insert, delete, auto-generate and cell commits all change m_Entries and m_EntryCount first,
' then call SaveEntriesToBuffer to rewrite the whole region from the array, and then refresh the
' grid or the changed cell. Cell editing places KeyTextBox or KeyComboBox over the cell.
' BeginEdit, EndEdit and ClearEditState share the m_Editing/m_EditRow/m_EditCol state with the
' mouse, scroll, key and focus handlers, and m_Exiting stops EndEdit from re-entering through the
' focus events it raises.
Option Compare Text
Option Strict Off
Option Explicit On
Module DmrVoiceEncryption

    '======================================================================================================================
    '数据处理参数:
    Private Const DMR_VE_RECORD_CNT As Integer = 64   '每条记录的字节数
    Private Const DMR_VE_ALIAS_CNT As Integer = 16    '方案名字节数
    ''' <summary>
    ''' 32 key bytes hold 64 hex characters. HexToBuffer writes at most this many bytes and pads any
    ''' unused bytes with &amp;HFF.
    ''' </summary>
    Private Const DMR_VE_KEY_CNT As Integer = 32      '加扰密码字节数
    ''' <summary>
    ''' Algorithm codes are stored at offset 48. LoadEntriesFromBuffer skips a record whose code is
    ''' not one of these four.
    ''' </summary>
    Private Const DMR_VE_ALGO_ARC As Integer = 1        '加扰密码算法(1:ARC)
    Private Const DMR_VE_ALGO_AES128 As Integer = 4     '加扰密码算法(4:AES-128)
    Private Const DMR_VE_ALGO_AES256 As Integer = 5     '加扰密码算法(5:AES-256)
    Private Const DMR_VE_ALGO_CUSTOM As Integer = 20    '加扰密码算法(20:自定义算法)
    ''' <summary>
    ''' A record counts as present only when its byte at offset 63 holds this value.
    ''' SaveEntriesToBuffer sets it for used rows and fills unused records entirely with &amp;HFF.
    ''' </summary>
    Private Const DMR_VE_FLAG_VALID As Byte = &H5A   '有效标识数值
    '=================================================================================
    '行内数据定义(相对于各行起始地址的偏移量),每行64Byte
    '----+-----+-----+----------------------------------------------------------------
    '偏移    长度  说明
    '0-15    16B   方案名
    '16-47   32B   加扰密码(16进制字符,不足部分为FFH)
    '48      1B    加密算法 1(ARC)、4(AES-128)、5(AES-256)、20(自定义)
    '49-61   13B   保留(FFH)
    '62      1B    密码实际长度(16进制字符数)
    '63      1B    有效标识5AH

    Private m_StartAddr As Integer          '数据区起始地址
    ''' <summary>
    ''' Also the maximum of GroupCountBox and the first dimension of m_Entries.
    ''' LoadEntriesFromBuffer and SaveEntriesToBuffer walk all m_MaxCount records, whatever
    ''' m_EntryCount is.
    ''' </summary>
    Private m_MaxCount As Integer           '最大行数
    Private m_ColCodes() As String          '列内部编码
    Private m_ColNameIds() As Integer       '列名称(语句ID,第1个为行头)
    Private m_ColWidths() As Integer        '列宽度(第1个为行头)
    ''' <summary>
    ''' Columns 1, 2 and 3 hold the name, the algorithm code as decimal text and the key as
    ''' upper-case hex. Column 0 is allocated but never read. Grid column c corresponds to array
    ''' column c+1, and only rows below m_EntryCount are meaningful.
    ''' </summary>
    Private m_Entries(,) As String          '列表数据(二维数组)
    ''' <summary>
    ''' Used rows are packed at the front of m_Entries, and row i is written to record i on save.
    ''' </summary>
    Private m_EntryCount As Integer         '列表数据行数

    ''' <summary>
    ''' Row colors alternate by index parity: odd indices get ColorRowOdd and even ones, including
    ''' row 0, get ColorRowEven. EndEdit and ClearEditState use the same rule to restore an edited
    ''' cell.
    ''' </summary>
    Private ReadOnly ColorRowOdd As Color = Color.FromArgb(255, 255, 255, 255)
    Private ReadOnly ColorRowEven As Color = Color.FromArgb(255, 232, 242, 242)
    Private ReadOnly ColorSelection As Color = Color.FromArgb(255, 146, 192, 243)
    Private ReadOnly ColorRowHeaderSelection As Color = Color.Yellow
    Private ReadOnly ColorEditHeaderBack As Color = Color.Yellow
    Private ReadOnly ColorEditHeaderFore As Color = Color.Red

    ''' <summary>
    ''' Reads DmrMsg_Dgv_0_FirAddr as an 8-character hex string and uses it as the upper limit for
    ''' this region. A missing, malformed or unparsable value gives 0, which CheckRegion treats as
    ''' having no such limit.
    ''' </summary>
    Private Function GetRegionLastAddr() As Integer
        ' ----------------------------------------------------------------------
        ' 获取语音加密区域的结束地址(下一区域的起始地址),取不到时返回0
        ' ----------------------------------------------------------------------
        Dim iAddr As Integer
        On Error GoTo ErrHand

        Dim strValue As String = ReadIni("DMR_ExtSet", "DmrMsg_Dgv_0_FirAddr")
        If strValue <> "Error" AndAlso Len(strValue) = 8 AndAlso TryParseHex(strValue, iAddr, &HFFFFFF) Then
            Return iAddr
        End If
        Return 0

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_RegionLastAddr  261001_110943")
        Return 0
    End Function
    ''' <summary>
    ''' Checks that m_StartAddr + m_MaxCount * 64 stays within both the neighbouring region's start
    ''' (when known) and the length of gbytMcuFlash. Example: start &amp;H2000 with 100 records ends
    ''' at &amp;H2000 + 6400 = &amp;H3900. The next region must therefore start at or after
    ''' &amp;H3900, and the buffer must hold at least that many bytes. The tests use &gt;, so the
    ''' region may end exactly at the limit.
    ''' </summary>
    Private Function CheckRegion() As Boolean
        ' ----------------------------------------------------------------------
        ' 检查VE设置区域设定参数
        ' ----------------------------------------------------------------------
        If m_StartAddr < 0 OrElse m_MaxCount <= 0 Then
            MsgBox("Occour Error: 260917_121816", , Nothing)
            Return False
        End If
        Dim iLastAddr As Integer = GetRegionLastAddr()
        ' An iLastAddr of 0 means no neighbour limit is configured, so only the buffer-length test
        ' below applies.
        If iLastAddr > 0 AndAlso m_StartAddr + m_MaxCount * DMR_VE_RECORD_CNT > iLastAddr Then
            MsgBox("Occour Error: 260917_121817", , Nothing)
            Return False
        ElseIf m_StartAddr + m_MaxCount * DMR_VE_RECORD_CNT > gbytMcuFlash.Length Then
            MsgBox("Occour Error: 260917_121818", , Nothing)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds m_Entries from the byte image, so LoadExtConfig must have set the region first.
    ''' Records that fail a test are skipped rather than kept as blanks. If valid records sit at
    ''' positions 0, 3 and 5, they become rows 0, 1 and 2, and the next SaveEntriesToBuffer writes
    ''' them back to records 0–2 and clears the rest.
    ''' </summary>
    Public Function LoadEntriesFromBuffer() As Boolean
        ' ----------------------------------------------------------------------
        ' 建立记录数据(数据库:内存)与列表数据(二维数组)的关系
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        '检查VE设置区域设定参数
        If Not CheckRegion() Then
            ' On a bad region the count is set to zero but m_Entries keeps its old contents, so
            ' callers see an empty table.
            m_EntryCount = 0
            Return False
        End If

        '定义两维数组
        ReDim m_Entries(m_MaxCount - 1, 3) '第1维长度为序号数量
        m_EntryCount = 0     '从0起

        '检查列表中每一行数据
        For iIndex As Integer = 0 To m_MaxCount - 1
            '行起始地址
            Dim iAddr As Integer = m_StartAddr + iIndex * DMR_VE_RECORD_CNT
            ' Any value other than the flag marks the slot as unused.
            If gbytMcuFlash(iAddr + 63) = DMR_VE_FLAG_VALID Then   '检查标识位
                Dim iAlgo As Integer = gbytMcuFlash(iAddr + 48)
                Dim iKeyLen As Integer = gbytMcuFlash(iAddr + 62)
                ' An algorithm byte outside the four known codes drops the record. The empty Case
                ' branch lets the known codes fall through.
                Select Case iAlgo
                    Case DMR_VE_ALGO_ARC, DMR_VE_ALGO_AES128, DMR_VE_ALGO_AES256, DMR_VE_ALGO_CUSTOM
                    Case Else
                        Continue For
                End Select
                ' Offset 62 counts hex characters, not bytes. A length of 63 needs (63+1)\2 = 32
                ' bytes, which fits the key field; anything above 64 is rejected.
                If iKeyLen <= DMR_VE_RECORD_CNT AndAlso (iKeyLen + 1) \ 2 <= DMR_VE_KEY_CNT Then
                    ' Column 1 gets the 16-byte name decoded by DatToShowInfo, column 2 the
                    ' algorithm as decimal text (for example "5"), and column 3 the key rebuilt as
                    ' iKeyLen hex characters.
                    m_Entries(m_EntryCount, 1) = DatToShowInfo(iAddr, DMR_VE_ALIAS_CNT)
                    m_Entries(m_EntryCount, 2) = CStr(iAlgo)
                    m_Entries(m_EntryCount, 3) = BufferToHex(iAddr + DMR_VE_ALIAS_CNT, iKeyLen)
                    m_EntryCount += 1
                End If
            End If
        Next
        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_BufToCfg  261001_110944")
        Return False
    End Function
    ''' <summary>
    ''' Writes all m_MaxCount records from m_Entries. Rows below m_EntryCount become full records
    ''' and every later record is reset to &amp;HFF, so lowering m_EntryCount before this call
    ''' erases the dropped records. Only the byte image changes; callers refresh the grid
    ''' themselves.
    ''' </summary>
    Public Function SaveEntriesToBuffer() As Boolean
        ' ----------------------------------------------------------------------
        ' 建立记录数据(数据库:内存)与列表数据(二维数组)的关系,并把列表数据复制到内存
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        If Not CheckRegion() Then Return False

        For iIndex As Integer = 0 To m_MaxCount - 1
            '行起始地址
            Dim iAddr As Integer = m_StartAddr + iIndex * DMR_VE_RECORD_CNT
            If iIndex < m_EntryCount Then '有数据的行
                '内容:
                ShowInfoToDat(FilterDisplayChars(m_Entries(iIndex, 1)), iAddr, DMR_VE_ALIAS_CNT, 128)  '方案名(0-15)
                ' UCase keeps the stored key upper-case. HexToBuffer first fills all 32 key bytes
                ' with &HFF, so a shorter key leaves the remaining bytes as &HFF.
                HexToBuffer(UCase(m_Entries(iIndex, 3)), iAddr + DMR_VE_ALIAS_CNT)  '加密密码(16-47)

                ' Val reads the decimal text in column 2; a non-numeric value is stored as 0.
                gbytMcuFlash(iAddr + 48) = CByte(CInt(Val(m_Entries(iIndex, 2))))    '算法(48)
                For iOffset As Integer = 49 To 61  '保留(49-61)
                    gbytMcuFlash(iAddr + iOffset) = &HFF
                Next
                ' Stores the key length in hex characters so that LoadEntriesFromBuffer can trim
                ' an odd-length key back to size. An empty key stores 0.
                gbytMcuFlash(iAddr + 62) = CByte(Len(m_Entries(iIndex, 3)))   '实际长度(62)
                gbytMcuFlash(iAddr + 63) = DMR_VE_FLAG_VALID    '有效标识位(63)
            Else
                '清空数据:
                For iOffset As Integer = 0 To 63
                    gbytMcuFlash(iAddr + iOffset) = &HFF
                Next
            End If
        Next
        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_CfgToBuf  261001_110945")
        Return False
    End Function
    ''' <summary>
    ''' Keeps characters with codes 32–126 (printable ASCII) and 19968–40869 (the CJK Unified
    ''' Ideographs block) and replaces all others, such as tabs or accented letters, with "?". The
    ''' output therefore has the same length as the input. Example: "Ké1" becomes "K?1".
    ''' </summary>
    Private Function FilterDisplayChars(ByVal strValue As String) As String
        ' ----------------------------------------------------------------------
        ' 检查数据:仅保留显示用字符(Ascii或汉字),其它字符换成"?"
        ' strValue:检查的字符串
        ' ----------------------------------------------------------------------
        Dim strResult As String = ""
        For iPos As Integer = 1 To Len(strValue)
            Select Case AscW(Mid(strValue, iPos, 1))
                Case 32 To 126, 19968 To 40869
                    strResult = strResult & Mid(strValue, iPos, 1)
                Case Else
                    strResult = strResult & "?"
            End Select
        Next
        Return strResult
    End Function
    ''' <summary>
    ''' Counts 8 bits for each character with a code up to 255 and 16 bits for higher codes, and
    ''' cuts just before the first character that would go over iBudget. With a budget of 128,
    ''' sixteen ASCII characters fit. "AB" followed by seven CJK characters uses 16 + 112 = 128 and
    ''' also fits, but one more character of any kind is cut off.
    ''' </summary>
    Private Function TruncateToBudget(ByVal strValue As String, ByVal iBudget As Integer) As String
        ' 按位数截取显示用字符,iBudget:可用位数
        Dim iBits As Integer = 0
        For iPos As Integer = 1 To Len(strValue)
            If AscW(Mid(strValue, iPos, 1)) > 255 Then
                iBits += 16 '汉字2字节编码
            Else
                iBits += 8  '其它单字节编码
            End If
            If iBits > iBudget Then
                Return Mid(strValue, 1, iPos - 1)
            End If
        Next
        Return strValue

    End Function
    ''' <summary>
    ''' Limits are in hex characters: ARC 10 (5 bytes), AES-128 32 (16 bytes), and 64 (32 bytes) for
    ''' AES-256, the custom code or any other value. All three values are even, so GenerateRandomKey
    ''' returns exactly that many characters for them.
    ''' </summary>
    Private Function GetMaxKeyLength(ByVal iAlgo As Integer) As Integer
        ' ----------------------------------------------------------------------
        ' 获取加密方案最多可输入密码字符数，iAlgo:加密方案(1:ARC、4:AES-128、5:AES-256,20:自定义算法)
        ' ----------------------------------------------------------------------
        Select Case iAlgo
            Case DMR_VE_ALGO_ARC '1:ARC
                Return 10
            Case DMR_VE_ALGO_AES128 '4:AES-128
                Return DMR_VE_KEY_CNT
            Case Else   '5:AES-256,20:自定义
                Return DMR_VE_RECORD_CNT
        End Select
    End Function
    ''' <summary>
    ''' Only 0–9 and upper-case A–F pass, because the test checks character codes (48–57, 65–70)
    ''' rather than comparing strings; callers upper-case the input first. An empty key is accepted.
    ''' The length limit comes from GetMaxKeyLength for the given algorithm.
    ''' </summary>
    Private Function IsValidKey(ByVal strKey As String, ByVal iAlgo As Integer) As Boolean
        ' ----------------------------------------------------------------------
        ' 检查加扰密码有效性,密码字符0-9、A-F,密码长度范围跟加密方案有关
        ' ----------------------------------------------------------------------
        If Len(strKey) > GetMaxKeyLength(iAlgo) Then
            Return False
        End If
        '全部字符都是0-9、A-F
        For iPos As Integer = 1 To Len(strKey)
            Select Case AscW(Mid(strKey, iPos, 1))
                Case 48 To 57, 65 To 70
                Case Else
                    Return False
            End Select
        Next
        Return True
    End Function
    ''' <summary>
    ''' Reads (iCharCnt+1)\2 bytes starting at iAddr, writes two upper-case hex digits for each, and
    ''' trims the result to iCharCnt when the count is odd. Example: iCharCnt 5 reads bytes 0–2,
    ''' which gives six digits such as "ABCDEF", trimmed to "ABCDE". An iCharCnt of 0 or less
    ''' returns "".
    ''' </summary>
    Private Function BufferToHex(ByVal iAddr As Integer, ByVal iCharCnt As Integer) As String
        ' ----------------------------------------------------------------------
        ' 把内存数据转换为16进制字符,iAddr:起始地址,iCharCnt:字符数量
        ' ----------------------------------------------------------------------
        Dim iPos As Integer
        Dim strHex As String = ""

        If iCharCnt <= 0 Then
            Return ""
        End If
        '逐字节转换为16进制输出,字符数为奇数时舍弃最后一个字符
        For iPos = 0 To (iCharCnt - 1) \ 2
            ' PadLeft keeps single-digit bytes at two characters, so &H0A becomes "0A" rather than
            ' "A".
            strHex &= Hex(gbytMcuFlash(iAddr + iPos)).PadLeft(2, "0"c)
        Next
        If (iCharCnt And 1) = 1 Then
            strHex = Mid(strHex, 1, iCharCnt)
        End If
        Return strHex
    End Function
    ''' <summary>
    ''' Clears the 32-byte key field to &amp;HFF, then packs each pair of hex characters into one
    ''' byte, stopping after 32 bytes. A trailing odd character becomes the high nibble, with F as
    ''' the low nibble. Example: "ABC" writes &amp;HAB and &amp;HCF and leaves the other 30 bytes as
    ''' &amp;HFF. BufferToHex with a length of 3 then reads "ABCF" and trims it back to "ABC".
    ''' </summary>
    Private Sub HexToBuffer(ByVal strHex As String, ByVal iAddr As Integer)
        ' ----------------------------------------------------------------------
        ' 把16进制字符转换为内存数据,iAddr:起始地址
        ' ----------------------------------------------------------------------
        Dim iPos As Integer
        Dim iByte As Integer
        Dim iLen As Integer

        iLen = Len(strHex)
        '多余数据处理:默认先赋值FF
        For iPos = 0 To DMR_VE_KEY_CNT - 1
            gbytMcuFlash(iAddr + iPos) = &HFF
        Next
        '依次把2个字符转换为1个16进制数
        For iPos = 1 To iLen \ 2
            If iPos > DMR_VE_KEY_CNT Then
                Exit For
            End If
            ' Pair n is taken from characters 2n-1 and 2n (1-based) and stored in byte n-1.
            iByte = Val("&H" & Mid(strHex, (iPos - 1) * 2 + 1, 2))
            ' A parsed value outside 0–255 leaves that byte at the &HFF written above.
            If iByte >= 0 AndAlso iByte <= 255 Then
                gbytMcuFlash(iAddr + iPos - 1) = CByte(iByte)
            End If
        Next
        ' The odd trailing character is written only while it still falls inside the 32-byte
        ' field, that is, for lengths up to 63.
        If (iLen And 1) = 1 AndAlso (iLen \ 2 + 1 <= DMR_VE_KEY_CNT) Then
            iByte = Val("&H" & Mid(strHex, iLen, 1) & "F")
            gbytMcuFlash(iAddr + iLen \ 2) = CByte(iByte)
        End If

    End Sub
    ''' <summary>
    ''' Fills iCharCnt\2 bytes from the cryptographic random generator and formats each as two
    ''' upper-case hex digits. A count of 64 gives a 64-character key (32 bytes) and 10 gives 10
    ''' characters; an odd count would give one character less.
    ''' </summary>
    Private Function GenerateRandomKey(ByVal iCharCnt As Integer) As String
        ' ----------------------------------------------------------------------
        ' 获取随机密码,iCharCnt:密码字符数量
        ' ----------------------------------------------------------------------
        Dim iPos As Integer
        Dim bytKey(iCharCnt \ 2 - 1) As Byte
        Dim strKey As String = ""

        System.Security.Cryptography.RandomNumberGenerator.Create().GetBytes(bytKey)
        For iPos = 0 To iCharCnt \ 2 - 1
            strKey &= Hex(bytKey(iPos)).PadLeft(2, "0"c)
        Next
        Return strKey
    End Function
    '******************************************************************************************************
    Private Function GetAlgorithmText(ByVal iAlgo As Integer) As String
        ' ----------------------------------------------------------------------
        ' 获取默认的加密方案显示
        ' iAlgo:加密方案(1:ARC、4:AES-128、5:AES-256,20:自定义算法)
        ' ----------------------------------------------------------------------
        Select Case iAlgo
            ' Maps each algorithm code to its display text. These exact strings fill the combo in
            ' OnCellClick and are what GetAlgorithmFromText compares against, so all three places
            ' must use the same indices. An unknown code shows as an empty cell.
            Case DMR_VE_ALGO_ARC
                Return mstrSoftFace(3242)
            Case DMR_VE_ALGO_AES128
                Return mstrSoftFace(3243)
            Case DMR_VE_ALGO_AES256
                Return mstrSoftFace(3244)
            Case DMR_VE_ALGO_CUSTOM
                Return mstrSoftFace(3245)
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Reverses GetAlgorithmText. Option Compare Text makes these comparisons ignore case. Text
    ''' that matches none of the three tested strings, including an empty string, maps to AES-256,
    ''' which is why the AES-256 text has no test of its own.
    ''' </summary>
    Private Function GetAlgorithmFromText(ByVal strShow As String) As Integer
        ' ----------------------------------------------------------------------
        ' 获取加密方案编号(1:ARC、4:AES-128、5:AES-256,20:自定义算法)
        ' strShow:加密方案显示内容
        ' ----------------------------------------------------------------------
        If strShow = mstrSoftFace(3242) Then        '"ARC"
            Return DMR_VE_ALGO_ARC '1:ARC
        ElseIf strShow = mstrSoftFace(3243) Then   '"AES-128"
            Return DMR_VE_ALGO_AES128 '4:AES-128
        ElseIf strShow = mstrSoftFace(3245) Then    '"自定义"
            Return DMR_VE_ALGO_CUSTOM
        Else  '"AES-256"
            Return DMR_VE_ALGO_AES256 '5:AES-256
        End If
    End Function
    ''' <summary>
    ''' A second set of strings, used in the hint area through GetAlgorithmHint rather than in the
    ''' grid. An unknown code gives an empty string.
    ''' </summary>
    Private Function GetAlgorithmDropText(ByVal iAlgo As Integer) As String
        ' 获取加密方案显示(1:ARC、4:AES-128、5:AES-256,20:自定义算法)iAlgo
        Select Case iAlgo
            Case DMR_VE_ALGO_ARC
                Return mstrSoftFace(3249)
            Case DMR_VE_ALGO_AES128
                Return mstrSoftFace(3250)
            Case DMR_VE_ALGO_AES256
                Return mstrSoftFace(3251)
            Case DMR_VE_ALGO_CUSTOM
                Return mstrSoftFace(3252)
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Converts a drop-down position to an algorithm code. The order 0–3 must match the order in
    ''' which OnCellClick adds items to KeyComboBox, otherwise hover hints describe the wrong item.
    ''' Positions outside 0–3 return -1.
    ''' </summary>
    Private Function GetAlgorithmByIndex(ByVal iIndex As Integer) As Integer
        ' 获取选项对应的加密方案(1:ARC、4:AES-128、5:AES-256,20:自定义算法)
        Select Case iIndex
            Case 0
                Return DMR_VE_ALGO_ARC    '"ARC"
            Case 1
                Return DMR_VE_ALGO_AES128    '"AES-128"
            Case 2
                Return DMR_VE_ALGO_AES256    '"AES-256"
            Case 3
                Return DMR_VE_ALGO_CUSTOM    '"自定义"
            Case Else
                Return -1
        End Select
    End Function
    ''' <summary>
    ''' Returns the stored code for a row, or -1 when the row is outside the used rows or holds a
    ''' code other than the four known ones. A -1 makes GetAlgorithmHint show only the base hint.
    ''' </summary>
    Private Function GetRowAlgorithm(ByVal iRow As Integer) As Integer
        ' 获取行加密方案(1:ARC、4:AES-128、5:AES-256,20:自定义算法)
        If iRow < 0 OrElse iRow >= m_EntryCount Then
            Return -1
        End If
        Select Case CInt(Val(m_Entries(iRow, 2)))
            Case DMR_VE_ALGO_ARC, DMR_VE_ALGO_AES128
                Return CInt(Val(m_Entries(iRow, 2)))
            Case DMR_VE_ALGO_AES256, DMR_VE_ALGO_CUSTOM
                Return CInt(Val(m_Entries(iRow, 2)))
            Case Else
                Return -1
        End Select
    End Function
    ''' <summary>
    ''' With a valid code the hint is the base text, three spaces, then that algorithm's
    ''' description. A negative code gives the base text alone.
    ''' </summary>
    Private Function GetAlgorithmHint(ByVal iAlgo As Integer) As String
        ' 把加密方案显示到提示区
        If iAlgo < 0 Then
            Return mstrSoftFace(3229)
        Else
            Return mstrSoftFace(3229) & "   " & GetAlgorithmDropText(iAlgo)
        End If
    End Function
    ''' <summary>
    ''' SendMessageA declared with Integer arguments. The module uses it to send WM_SETREDRAW to the
    ''' grid and the LB_GETITEMHEIGHT and LB_GETTOPINDEX queries to the drop-down list, passing
    ''' window handles through ToInt32.
    ''' </summary>
    Private Declare Function VESendRedraw Lib "user32" _
                    Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' GetComboBoxInfo fills a ComboBoxInfo whose cbSize must be set beforehand. GetComboListHandle
    ''' reads only hwndList from the result.
    ''' </summary>
    Private Declare Function VEGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As ComboBoxInfo) As Boolean

    ''' <summary>
    ''' Field order and sizes must match the Win32 COMBOBOXINFO layout so that hwndList is read from
    ''' the right offset. Each Rectangle takes four Integers, like the native RECT, though its
    ''' values are not used here.
    ''' </summary>
    Private Structure ComboBoxInfo   '仅用于 VEGetComboBoxInfo
        Dim cbSize As Integer
        Dim rcItem As Rectangle
        Dim rcButton As Rectangle
        Dim stateButton As Integer
        Dim hwndCombo As IntPtr
        Dim hwndItem As IntPtr
        Dim hwndList As IntPtr
    End Structure

    ''' <summary>
    ''' A wParam of 0 stops the grid repainting and 1 turns repainting back on. AutoGenerateEntries
    ''' wraps its bulk update in these two calls.
    ''' </summary>
    Private Const VE_WM_SETREDRAW As Integer = &HB   '鎖定/開啟重畫(不閃爍用)


    Friend Const VE_WM_MOUSEMOVE As Integer = &H200
    Private Const VE_LB_GETITEMHEIGHT As Integer = &H1A1
    Private Const VE_LB_GETTOPINDEX As Integer = &H18E
    ''' <summary>
    ''' Shows the hint for the drop-down item under the pointer while the list is open. The item
    ''' index is the list's top visible index plus iMouseY divided by the item height, with iMouseY
    ''' in the list's client coordinates. With top index 0, item height 16 and Y 40, the item is 2,
    ''' the AES-256 entry. A zero height exits early to avoid dividing by zero, and an index past 3
    ''' shows the base hint.
    ''' </summary>
    Friend Sub OnDropItemHover(ByVal hWndList As IntPtr, ByVal iMouseY As Integer)
        ' 滑鼠滑過下拉項目時的暫顯
        On Error GoTo ErrHand

        Dim iItemHeight As Integer = VESendRedraw(hWndList.ToInt32, VE_LB_GETITEMHEIGHT, 0, 0)
        If iItemHeight <= 0 Then Exit Sub
        Dim iItem As Integer = VESendRedraw(hWndList.ToInt32, VE_LB_GETTOPINDEX, 0, 0) + iMouseY \ iItemHeight

        frmDmrVoiceEnc.HintLabel.Text = GetAlgorithmHint(GetAlgorithmByIndex(iItem))

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_DropItemHover  261001_110946")
    End Sub
    ''' <summary>
    ''' Returns the window handle of the combo's drop-down list, or IntPtr.Zero when GetComboBoxInfo
    ''' fails or an error is raised.
    ''' </summary>
    Friend Function GetComboListHandle(ByVal cbo As ComboBox) As IntPtr
        ' 獲取 ComboBox 的下拉列表控制項句柄
        On Error GoTo Bye
        Dim cbi As ComboBoxInfo
        ' The Win32 call rejects the structure unless cbSize holds its marshalled size.
        cbi.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(GetType(ComboBoxInfo))
        If Not VEGetComboBoxInfo(cbo.Handle, cbi) Then Return IntPtr.Zero
        Return cbi.hwndList
Bye:
        Return IntPtr.Zero
    End Function
    ''' <summary>
    ''' Holds the single ComboDropFilter instance. InstallDropFilter creates and registers it on the
    ''' first algorithm edit, and the Nothing check stops later edits from adding duplicate filters.
    ''' </summary>
    Private m_DropFilter As ComboDropFilter
    Private Sub InstallDropFilter()
        ' 為下拉列表增加滑鼠過濾
        If m_DropFilter Is Nothing Then
            m_DropFilter = New ComboDropFilter
            m_DropFilter.TargetCombo = frmDmrVoiceEnc.KeyComboBox
            ' AddMessageFilter hooks the application's message loop, so the filter sees messages
            ' for every window on the thread, not just the combo.
            Application.AddMessageFilter(m_DropFilter)
        End If
    End Sub
    ''' <summary>
    ''' Scans the used rows for names of the form "&lt;prefix&gt; N", where the prefix is
    ''' mstrSoftFace(3146), and returns the largest N plus one. Val reads only the leading number,
    ''' so "&lt;prefix&gt; 7b" counts as 7 and "&lt;prefix&gt; x" as 0; values are capped at 100000.
    ''' Example: names "&lt;prefix&gt; 3", "&lt;prefix&gt; 7" and "Other" give 8, and an empty table
    ''' gives 1.
    ''' </summary>
    Private Function GetNextNameNumber() As Integer
        ' 新增記錄用當前最大ID
        Dim iRow As Integer
        Dim strName As String
        Dim strPrefix As String = mstrSoftFace(3146) '"文本"
        Dim iNum As Integer    '名稱中的數位段值
        Dim iMax As Integer = 0    '最大ID

        For iRow = 0 To m_EntryCount - 1
            strName = m_Entries(iRow, 1)    '名稱
            ' The name must be the prefix, a space and at least one more character. Under Option
            ' Compare Text the prefix match ignores case.
            If Len(strName) > Len(strPrefix) + 1 AndAlso Mid(strName, 1, Len(strPrefix) + 1) = strPrefix & " " Then
                iNum = Math.Min(Val(Mid(strName, Len(strPrefix) + 2)), 100000)
                If iNum > iMax Then
                    iMax = iNum
                End If
            End If
        Next
        Return iMax + 1
    End Function
    Public Function AddEntry() As Boolean
        ' ----------------------------------------------------------------------
        ' 新增
        ' 在列表末端追加一行
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand
        Dim iRow As Integer

        ' The limit is checked before writing, because m_Entries has exactly m_MaxCount rows and
        ' index m_EntryCount would be out of range when the table is full.
        If m_EntryCount >= m_MaxCount Then
            MsgBox(mstrSoftFace(3236), MsgBoxStyle.Exclamation, mstrSoftFace(70)) '记录已达最大数
            Return False
        End If
        iRow = m_EntryCount  '末端
        ' A new row gets the next numbered name, AES-256 and a full 64-character random key, the
        ' same defaults InsertEntry and CommitCell use.
        m_Entries(iRow, 1) = mstrSoftFace(3146) & " " & GetNextNameNumber()
        m_Entries(iRow, 2) = CStr(DMR_VE_ALGO_AES256) 'AES-256
        m_Entries(iRow, 3) = GenerateRandomKey(DMR_VE_RECORD_CNT)    '生成随机密码64字符

        m_EntryCount += 1
        ' The whole region is rewritten and the grid rebuilt. RefreshGridRows clears CurrentCell,
        ' which is why the selection is set afterwards.
        SaveEntriesToBuffer()   '清空数值区原来数据,并依照列表数据填充数据区
        RefreshGridRows()     '加载数据到列表

        frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, iRow)   '當前列掃描欄
        frmDmrVoiceEnc.GroupGrid.Rows(iRow).Selected = True    '列高亮

        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_AddVoiceEnc  261001_110947")
        Return False
    End Function
    Public Function InsertEntry() As Boolean
        ' 插入
        ' 在列表当前行插入一行
        On Error GoTo ErrHand

        Dim iInsertRow As Integer
        Dim iCurRow As Integer = 0
        Dim iNum As Integer
        Dim iRow As Integer

        If m_EntryCount >= m_MaxCount Then
            MsgBox(mstrSoftFace(3236), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If

        ' The new row goes before the current (or first selected) grid row when that row holds an
        ' entry. With no selection, or with the blank placeholder row selected, it is appended at
        ' the end.
        iInsertRow = m_EntryCount
        With frmDmrVoiceEnc.GroupGrid
            If Not .CurrentRow Is Nothing Then
                iCurRow = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                iCurRow = .SelectedRows(0).Index
            Else
                iCurRow = -1
            End If
        End With
        If iCurRow >= 0 AndAlso iCurRow < m_EntryCount Then
            iInsertRow = iCurRow
        End If

        ' The number is taken before shifting, so it reflects only the existing names.
        iNum = GetNextNameNumber()
        ' Rows from the insert position onward are copied one slot later, starting at the end so
        ' nothing is overwritten; the limit check above guarantees that row m_EntryCount exists.
        ' Example: with 3 rows and an insert at 1, row 2 is copied to 3 and then row 1 to 2, which
        ' frees row 1.
        For iRow = m_EntryCount - 1 To iInsertRow Step -1
            m_Entries(iRow + 1, 1) = m_Entries(iRow, 1)
            m_Entries(iRow + 1, 2) = m_Entries(iRow, 2)
            m_Entries(iRow + 1, 3) = m_Entries(iRow, 3)
        Next
        m_Entries(iInsertRow, 1) = mstrSoftFace(3146) & " " & iNum
        m_Entries(iInsertRow, 2) = CStr(DMR_VE_ALGO_AES256) 'AES-256
        m_Entries(iInsertRow, 3) = GenerateRandomKey(DMR_VE_RECORD_CNT)    '生成随机密码64字符
        m_EntryCount += 1
        SaveEntriesToBuffer()   '清空数值区原来数据,并依照列表数据填充数据区
        RefreshGridRows()     '加载数据到列表

        frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, iInsertRow)   '當前列掃描欄
        frmDmrVoiceEnc.GroupGrid.Rows(iInsertRow).Selected = True    '列高亮
        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_InsertVoiceEnc  261001_110948")
        Return False
    End Function
    Public Function DeleteEntry() As Boolean
        ' ----------------------------------------------------------------------
        ' 删除
        ' 删除数据,外观表格上当前行移除,本地原行移除
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand
        Dim iCurRow As Integer
        Dim iSelRow As Integer
        Dim iRow As Integer
        ' At least one entry is kept. With one row a message explains why; with none the call just
        ' returns False.
        If m_EntryCount <= 1 Then
            If m_EntryCount = 1 Then   '最后一行保留
                MsgBox(mstrSoftFace(3238), MsgBoxStyle.Exclamation, mstrSoftFace(70))   '提示仅剩下一行，不可删除
            End If
            Return False
        End If

        With frmDmrVoiceEnc.GroupGrid
            If Not .CurrentRow Is Nothing Then
                iCurRow = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                iCurRow = .SelectedRows(0).Index
            Else
                MsgBox(mstrSoftFace(3237), MsgBoxStyle.Exclamation, mstrSoftFace(70))   '提示未选择行
                Return False
            End If
        End With
        ' Clicking the blank placeholder row, or an index out of range, deletes nothing.
        If iCurRow < 0 OrElse iCurRow >= m_EntryCount Then Return False

        '移动行
        iSelRow = iCurRow
        ' Later rows move up one slot. The last slot keeps stale strings but lies beyond
        ' m_EntryCount, and SaveEntriesToBuffer erases its record.
        For iRow = iCurRow To m_EntryCount - 2
            m_Entries(iRow, 1) = m_Entries(iRow + 1, 1)
            m_Entries(iRow, 2) = m_Entries(iRow + 1, 2)
            m_Entries(iRow, 3) = m_Entries(iRow + 1, 3)
        Next

        m_EntryCount -= 1
        SaveEntriesToBuffer()   '清空数值区原来数据,并依照列表数据填充数据区

        RefreshGridRows()     '加载数据到列表
        If m_EntryCount > 0 Then
            ' The selection stays at the same index, or moves to the new last row when the deleted
            ' row was the last one.
            If iSelRow > m_EntryCount - 1 Then iSelRow = m_EntryCount - 1
            frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, iSelRow)   '當前列掃描欄
            frmDmrVoiceEnc.GroupGrid.Rows(iSelRow).Selected = True    '列高亮
        End If
        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_DeleteVoiceEnc  261001_110949")
        Return False
    End Function
    Public Function DeleteAllEntries() As Boolean
        ' ----------------------------------------------------------------------
        ' 全部删除
        ' 清空数值区原来数据,列表只保留一行，外观表格上当前行选择第一行
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        If m_EntryCount <= 1 Then
            If m_EntryCount = 1 Then   '最后一行保留
                MsgBox(mstrSoftFace(3238), MsgBoxStyle.Exclamation, mstrSoftFace(70))   '提示仅剩下一行，不可删除
            End If
            Return False
        End If
        If MsgBox(mstrSoftFace(3239), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then
            Return False
        End If

        ' Only the first row is kept, unchanged, and the rest are dropped. SaveEntriesToBuffer
        ' then resets records 1 onward to &HFF.
        m_EntryCount = 1
        SaveEntriesToBuffer()   '清空数值区原来数据,并依照列表数据填充数据区

        RefreshGridRows()     '加载数据到列表
        frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, 0)   '當前列掃描欄
        frmDmrVoiceEnc.GroupGrid.Rows(0).Selected = True    '列高亮

        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_DeleteAllVoiceEnc  261001_110950")
        Return False
    End Function
    Public Function AutoGenerateEntries() As Boolean
        ' ----------------------------------------------------------------------
        ' 自动生成表格.
        ' 清空数值区,按照行数生成默认行
        '   默认行:
        '1  方案名:文本 1,(文本 2,......)
        '2  加密方式:AES-256(可选保留原有的有效算法)
        '3  加密密码:随机码(字符数为算法允许的上限)
        ' ----------------------------------------------------------------------

        On Error GoTo ErrHand
        Dim iRow As Integer
        Dim iOldCnt As Integer
        Dim iAlgo As Integer
        Dim bRedrawOff As Boolean = False

        ' With KeyOnlyCheck ticked, rows that already exist keep their names and valid algorithms.
        ' Either way, every generated row gets a new random key.
        Dim bKeep As Boolean = frmDmrVoiceEnc.KeyOnlyCheck.Checked    '是否保留原来内容
        Dim iTargetCnt As Integer = CInt(frmDmrVoiceEnc.GroupCountBox.Value)    '目标行数

        ' The requested count is clamped to 1..m_MaxCount. For example, 0 becomes 1, and 500 with
        ' a limit of 100 becomes 100.
        If iTargetCnt < 1 Then iTargetCnt = 1
        If iTargetCnt > m_MaxCount Then iTargetCnt = m_MaxCount      '行数上限
        iOldCnt = m_EntryCount '原有行数

        ' Confirmation is asked only when there are existing rows that will be overwritten.
        If m_EntryCount > 0 AndAlso MsgBox(mstrSoftFace(3240), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then
            Return False
        End If

        ' Repainting is paused for the bulk update. bRedrawOff records this so that the error
        ' handler can turn repainting back on.
        VESendRedraw(frmDmrVoiceEnc.GroupGrid.Handle.ToInt32, VE_WM_SETREDRAW, 0, 0)
        bRedrawOff = True
        '按照目标行数循环
        For iRow = 0 To iTargetCnt - 1
            '名字
            If Not bKeep OrElse iRow >= iOldCnt OrElse m_Entries(iRow, 1) = "" Then
                m_Entries(iRow, 1) = mstrSoftFace(3146) & " " & CStr(iRow + 1)
            End If

            iAlgo = CInt(Val(m_Entries(iRow, 2))) '加密算法
            Dim bKeepAlgo As Boolean = False
            ' Only rows that existed before can keep their algorithm, and only if it is one of the
            ' four known codes. All other rows are set to AES-256.
            If bKeep AndAlso iRow < iOldCnt Then
                Select Case iAlgo
                    Case DMR_VE_ALGO_ARC, DMR_VE_ALGO_AES128, DMR_VE_ALGO_AES256, DMR_VE_ALGO_CUSTOM
                        bKeepAlgo = True
                End Select
            End If
            If Not bKeepAlgo Then
                m_Entries(iRow, 2) = CStr(DMR_VE_ALGO_AES256)    'AES-256
            End If
            '加密密码:随机码
            m_Entries(iRow, 3) = GenerateRandomKey(GetMaxKeyLength(CInt(Val(m_Entries(iRow, 2)))))
        Next

        ' Rows that existed beyond the target count are dropped here, and SaveEntriesToBuffer
        ' erases their records.
        m_EntryCount = iTargetCnt
        SaveEntriesToBuffer()     '清空数值区原来数据,并按照列表数据填充数据区
        RefreshGridRows()       '加载数据到列表
        ' The last generated row is made current and highlighted.
        frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, iTargetCnt - 1)   '當前列掃描欄
        frmDmrVoiceEnc.GroupGrid.Rows(iTargetCnt - 1).Selected = True    '列高亮
        ' Repainting is turned back on, then the grid is invalidated and updated, because
        ' re-enabling WM_SETREDRAW does not by itself repaint what changed while it was off.
        VESendRedraw(frmDmrVoiceEnc.GroupGrid.Handle.ToInt32, VE_WM_SETREDRAW, 1, 0)
        bRedrawOff = False
        frmDmrVoiceEnc.GroupGrid.Invalidate(True)
        frmDmrVoiceEnc.GroupGrid.Update()

        Return True

ErrHand:
        ' The error path also turns repainting back on, so a failure partway through the loop does
        ' not leave the grid frozen.
        If bRedrawOff Then
            VESendRedraw(frmDmrVoiceEnc.GroupGrid.Handle.ToInt32, VE_WM_SETREDRAW, 1, 0)
            frmDmrVoiceEnc.GroupGrid.Invalidate(True)
            frmDmrVoiceEnc.GroupGrid.Update()
        End If
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_AutoGen  261001_110951")
        Return False
    End Function
    Public Function CommitCell(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strValue As String) As Boolean
        ' ----------------------------------------------------------------------
        ' 数据提交
        ' ----------------------------------------------------------------------
        Dim bNewRow As Boolean = False
        Dim strOldValue As String

        On Error GoTo ErrHand
        ' iCol 0, 1 and 2 are the grid's name, algorithm and key columns, stored in m_Entries
        ' columns 1–3.
        If iRow < 0 Then '行号不应为负数
            Return False
        End If
        ' A row past the used rows is accepted only when it is row 0 of an empty table (the blank
        ' placeholder RefreshGridRows shows) and the limit allows at least one row. That row is
        ' first turned into a real default entry so the edit has somewhere to go.
        If iRow >= m_EntryCount Then  '超过末行的行号
            If iRow <> 0 OrElse m_EntryCount <> 0 OrElse m_EntryCount >= m_MaxCount Then
                '非“第一行又未达到最大行数”时不处理
                Return False
            End If
            m_Entries(0, 1) = mstrSoftFace(3146) & " " & GetNextNameNumber()
            m_Entries(0, 2) = CStr(DMR_VE_ALGO_AES256)
            m_Entries(0, 3) = GenerateRandomKey(DMR_VE_RECORD_CNT)    '64字符0-F随机
            m_EntryCount = 1
            bNewRow = True
        End If

        ' The previous value is kept so it can be restored if SaveEntriesToBuffer fails. For a new
        ' row it is the generated default.
        strOldValue = m_Entries(iRow, iCol + 1)

        Select Case iCol
            Case 0  '通话方案
                ' The name is filtered to displayable characters and cut to 128 bits, which is
                ' what fits in the 16-byte name field at 8 bits per ASCII character and 16 per CJK
                ' character.
                m_Entries(iRow, 1) = TruncateToBudget(FilterDisplayChars(strValue), 128)    '文本编辑

            Case 1  '加密方式
                Dim iNewAlgo As Integer = GetAlgorithmFromText(strValue)    '新的算法
                ' Changing the algorithm empties the key, because the allowed key length depends
                ' on the algorithm; for example, a 64-character AES-256 key is too long for ARC.
                ' An empty key is valid.
                If iNewAlgo <> CInt(Val(m_Entries(iRow, 2))) Then
                    m_Entries(iRow, 3) = ""  '各算法有各自长度的密码
                End If
                m_Entries(iRow, 2) = CStr(iNewAlgo)

            Case 2  '加密密码(16进制字符0-9、A-F，可空)
                Dim strKey As String = UCase(Trim(strValue))   '密码
                Dim iAlgo As Integer = CInt(Val(m_Entries(iRow, 2)))
                Dim iMaxLen As Integer = GetMaxKeyLength(iAlgo)
                ' A key that is too long is cut to the algorithm's limit rather than rejected, and
                ' the user is told afterwards. Example: 40 characters under AES-128 keep the first
                ' 32.
                Dim bTruncated As Boolean = Len(strKey) > iMaxLen
                If bTruncated Then
                    strKey = Mid(strKey, 1, iMaxLen)
                End If
                ' A key with characters other than 0–9 and A–F is rejected with a message. If a
                ' placeholder row was just turned into an entry, that entry (with its random key)
                ' is still saved and drawn, because m_EntryCount has already been raised.
                If Not IsValidKey(strKey, iAlgo) Then
                    MsgBox(mstrSoftFace(3241), MsgBoxStyle.Exclamation, mstrSoftFace(70))   '密码含有非16进制内容
                    If bNewRow Then
                        SaveEntriesToBuffer()    '清空数值区原来数据,并依照列表数据填充数据区
                        RefreshGridRows()    '加载数据到列表
                    End If
                    Return False
                End If
                If bTruncated Then
                    MsgBox(mstrSoftFace(3253) & " " & CStr(iMaxLen) & " " & mstrSoftFace(3254), MsgBoxStyle.Information, mstrSoftFace(70))   '超过长度的密码被截掉了
                End If
                m_Entries(iRow, 3) = strKey    '有效密码

            Case Else
                Return False

        End Select

        '数据区提交,提交到RAM,不写入ROM
        If SaveEntriesToBuffer() = False Then
            m_Entries(iRow, iCol + 1) = strOldValue '恢复原值
            If bNewRow Then m_EntryCount -= 1

            SaveEntriesToBuffer() '此时是原值了
            If bNewRow Then
                RefreshGridRows()    '加载数据到列表
            Else
                ' The restored value is also put back into the grid cell when that row exists in
                ' the grid.
                If iRow < frmDmrVoiceEnc.GroupGrid.Rows.Count Then
                    frmDmrVoiceEnc.GroupGrid(iCol, iRow).Value = GetCellText(iRow, iCol)
                End If
            End If
            Return False
        End If

        ' Only the edited cell, plus the key cell when the algorithm changed, is updated here
        ' instead of rebuilding the whole grid.
        If iRow < frmDmrVoiceEnc.GroupGrid.Rows.Count Then
            frmDmrVoiceEnc.GroupGrid(iCol, iRow).Value = GetCellText(iRow, iCol)
            If iCol = 1 Then frmDmrVoiceEnc.GroupGrid(2, iRow).Value = GetCellText(iRow, 2) ' The key was cleared with the algorithm above.
        End If

        ' A new row needs a full refresh so that button states and the row list reflect the new
        ' count.
        If bNewRow Then
            RefreshGridRows()    '加载数据到列表
            frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, iRow)   '當前列掃描欄
            frmDmrVoiceEnc.GroupGrid.Rows(iRow).Selected = True    '高亮编辑的当前行
        End If

        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_CommitCell  261001_110952")
        Return False
    End Function
    Private Function GetCellText(ByVal iRow As Integer, ByVal iCol As Integer) As String
        '获取行列显示值
        ' (算法编号转换为显示内容(1:ARC、4:AES-128、5:AES-256,20:自定义);其它列直接取列表数据)
        If iCol = 1 Then    '进行编码格式的转换
            Return GetAlgorithmText(CInt(Val(m_Entries(iRow, 2))))  '取加密方案显示内容
        Else
            Return m_Entries(iRow, iCol + 1)
        End If

    End Function
    ''' <summary>
    ''' Every exit after ProgramOptMask_Inc calls ProgramOptMask_Dec, including the error handler. The
    ''' early return above the increment must not decrement.
    ''' </summary>
    Public Function InitOperation() As Boolean
        ' ----------------------------------------------------------------------
        ' 初始化语音加密操作面板及数据
        ' 1.数据区的起始地址和最大行数及列的构成
        ' 2.外观表格:表头标题,列头标题,列名称,列宽度,单元编辑状态
        ' 3.数据加载到列表
        ' ----------------------------------------------------------------------

        On Error GoTo ErrHand

        If ModeGate.ExtFuncEnabled = False Then       '没有进行初始化元件列表操作
            Return False
        End If

        ProgramOptMask_Inc()

        '清空单元格编辑状态
        ClearEditState()

        '获取VE区域设定参数
        If LoadExtConfig("DmrVoiceEnc_Dgv_0") = False Then
            ProgramOptMask_Dec()
            Return False
        End If

        '设定显示面板文本
        ApplyCaptions()

        '初始化列表
        InitGrid()

        ' The order matters. LoadExtConfig sets the address, row limit and column layout that
        ' InitGrid and LoadEntriesFromBuffer depend on, and the array must be loaded before
        ' RefreshGridRows draws it.
        LoadEntriesFromBuffer() ' 建立记录数据(数据库:内存)与列表数据(二维数组)的关系
        RefreshGridRows() ' 绑定数据到单元格
        ' RefreshGridRows clears CurrentCell, so the first row is selected afterwards when one
        ' exists.
        If m_EntryCount > 0 Then    '有至少1行
            frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, 0)   '當前列掃描欄
            frmDmrVoiceEnc.GroupGrid.Rows(0).Selected = True    '列高亮
        End If

        ProgramOptMask_Dec()
        Return True
ErrHand:
        ProgramOptMask_Dec()
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_InitOp  261001_110953")
        Return False
    End Function
    Public Function LoadExtConfig(ByVal strPrefixFlag As String) As Boolean
        ' ----------------------------------------------------------------------
        ' 获取语音加密区域设定参数
        ' 数据区起始地址,最大行数,列编码,列名称,列宽度
        ' ----------------------------------------------------------------------
        Dim iValue As Integer

        On Error GoTo ErrHand

        '设定数据区域的起始地址
        Dim strValue As String = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")  '起始地址
        ' The start address must be 8 characters long. If TryParseHex rejects it, m_StartAddr
        ' keeps its previous value and loading carries on.
        If strValue <> "Error" AndAlso Len(strValue) = 8 Then
            If TryParseHex(strValue, iValue, &HFFFFFF) Then m_StartAddr = iValue
        Else
            MsgBox("Occour Error: 260917_121819", , Nothing)
            Return False
        End If

        '设定最大行数
        strValue = ReadIni("DMR_ExtSet", strPrefixFlag & "_MaxCnt")    '最大行数
        If strValue <> "Error" Then
            ' A non-numeric count leaves m_MaxCount unchanged. Values above 50000 are replaced by
            ' 100.
            If IsNumeric(strValue) Then m_MaxCount = CInt(strValue)
            If m_MaxCount > 50000 Then m_MaxCount = 100   '上限是50000
        Else
            MsgBox("Occour Error: 260917_121820", , Nothing)
            Return False
        End If

        '显示列的设定参数
        strValue = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColCode")  '内部编码
        If strValue <> "Error" Then
            ' Codes, names and widths are lists separated by "_". Names and widths list the row
            ' header first, so they need one more item than codes. Example: codes "0000_0001_0002"
            ' need at least four names and four widths.
            SplitToStrings(m_ColCodes, strValue, "_"c) '列内部编码
        Else
            MsgBox("Occour Error: 260917_121821", , Nothing)
            Return False
        End If
        strValue = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColName")  '对应语句ID
        If strValue <> "Error" Then
            SplitToIntegers(m_ColNameIds, strValue, "_"c)   '列名称(语句ID,第1个为行头)
        Else
            MsgBox("Occour Error: 260917_121822", , Nothing)
            Return False
        End If
        strValue = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColWidth")  '列宽度
        If strValue <> "Error" Then
            SplitToIntegers(m_ColWidths, strValue, "_"c)   '第1个为行头宽度
        Else
            MsgBox("Occour Error: 260917_121823", , Nothing)
            Return False
        End If

        If m_ColCodes Is Nothing Then
            MsgBox("Occour Error: 260917_121816(ColCode缺)", , Nothing)
            Return False
        End If
        Dim iColCnt As Integer = m_ColCodes.Count    '参数配置列数量
        If iColCnt <= 0 OrElse m_ColNameIds Is Nothing OrElse m_ColWidths Is Nothing Then
            MsgBox("Occour Error: 260917_121816(列配置缺)", , Nothing)
            Return False
        End If
        If m_ColNameIds.Length < iColCnt + 1 OrElse m_ColWidths.Length < iColCnt + 1 Then
            MsgBox("Occour Error: 260917_121816(列配置项数不足: 列名称与列宽度都应为 行头+列数)", , Nothing)
            Return False
        End If
        ' Each code must start with four digits. InitGrid uses that number plus one as the index
        ' into names and widths, and ShowColumnPrompt uses it to choose the column's hint (0 name,
        ' 1 algorithm, 2 key).
        For iValue = 0 To iColCnt - 1
            If Not IsNumeric(Mid(m_ColCodes(iValue), 1, 4)) Then
                MsgBox("Occour Error: 260917_121816(ColCode格式)", , Nothing)
                Return False
            End If
        Next

        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_Get_ExtCfg  261001_110954")
        Return False
    End Function
    ''' <summary>
    ''' Original header colors, keyed by grid column index. BeginEdit saves them while a column is
    ''' highlighted, and EndEdit restores and removes them.
    ''' </summary>
    Private m_HeaderBackColors As New Dictionary(Of Integer, System.Drawing.Color)
    Private m_HeaderForeColors As New Dictionary(Of Integer, System.Drawing.Color)
    ''' <summary>
    ''' Row header width plus all column widths, computed by InitGrid. AdjustGridSize starts from
    ''' this value and adds the scrollbar width when one is showing.
    ''' </summary>
    Private m_GridWidth As Integer    '库存的表格宽度.

    Public Function InitGrid() As Boolean
        ' ----------------------------------------------------------------------
        ' 初始化语音加密数据显示列表
        ' ----------------------------------------------------------------------
        Dim iCol As Integer

        On Error GoTo ErrHand
        ' The saved header colors belong to the columns about to be removed, so they are discarded
        ' along with them.
        m_HeaderForeColors.Clear()
        m_HeaderBackColors.Clear()
        '行和列重设为0
        frmDmrVoiceEnc.GroupGrid.Columns.Clear()
        frmDmrVoiceEnc.GroupGrid.Rows.Clear()
        '整行选择
        frmDmrVoiceEnc.GroupGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        '禁止选择多行:
        frmDmrVoiceEnc.GroupGrid.MultiSelect = False
        '单元格设定:
        frmDmrVoiceEnc.GroupGrid.DefaultCellStyle.SelectionBackColor = ColorSelection
        frmDmrVoiceEnc.GroupGrid.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        frmDmrVoiceEnc.GroupGrid.RowHeadersDefaultCellStyle.SelectionBackColor = ColorRowHeaderSelection
        frmDmrVoiceEnc.GroupGrid.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
        ' Users cannot add rows directly; rows are created by RefreshGridRows.
        frmDmrVoiceEnc.GroupGrid.AllowUserToAddRows = False

        '设置列表头参数
        frmDmrVoiceEnc.GroupGrid.ColumnHeadersHeightSizeMode = _
                     DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrVoiceEnc.GroupGrid.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrVoiceEnc.GroupGrid.ColumnHeadersHeight = 34
        frmDmrVoiceEnc.GroupGrid.RowTemplate.Height = 28
        frmDmrVoiceEnc.GroupGrid.RowTemplate.MinimumHeight = 28

        ' Index 0 of the widths and names is the row header, and data columns use the entries from
        ' index 1 on.
        frmDmrVoiceEnc.GroupGrid.RowHeadersWidth = m_ColWidths(0)
        frmDmrVoiceEnc.GroupGrid.TopLeftHeaderCell.Value = mstrSoftFace(m_ColNameIds(0))  '第 0 个固定为行头

        '添加列
        Dim iColsWidth As Integer = 0
        Dim strColCode As String
        Dim iColNo As Integer
        For iCol = 0 To m_ColCodes.Count - 1
            strColCode = m_ColCodes(iCol)
            ' The column's number comes from the first four characters of its code. The code is
            ' also the column's Name, which OnGridMouseMove passes to ShowColumnPrompt.
            iColNo = CInt(Val(Mid(strColCode, 1, 4)))
            frmDmrVoiceEnc.GroupGrid.Columns.Add(strColCode, mstrSoftFace(m_ColNameIds(iColNo + 1)))  '第0个固定为行头
            frmDmrVoiceEnc.GroupGrid.Columns(iCol).Width = m_ColWidths(iColNo + 1)
            frmDmrVoiceEnc.GroupGrid.Columns(iCol).SortMode = DataGridViewColumnSortMode.NotSortable  '禁止列表头点击排序
            iColsWidth += m_ColWidths(iColNo + 1)
        Next iCol

        m_GridWidth = m_ColWidths(0) + iColsWidth '库存的表格宽度.
        frmDmrVoiceEnc.GroupGrid.Width = m_GridWidth
        '表头字体居中:
        frmDmrVoiceEnc.GroupGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        '禁止直接编辑单元格:通过编辑框编辑
        frmDmrVoiceEnc.GroupGrid.EditMode = DataGridViewEditMode.EditProgrammatically
        '双缓冲消除刷新闪烁
        Dim propInfo As System.Reflection.PropertyInfo
        ' DoubleBuffered is a protected property of DataGridView, so it is set through reflection.
        ' If the property is not found, the grid simply stays single-buffered.
        propInfo = GetType(DataGridView).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or _
                            Reflection.BindingFlags.NonPublic)
        If Not propInfo Is Nothing Then
            propInfo.SetValue(frmDmrVoiceEnc.GroupGrid, True, Nothing)
        End If
        '宽度
        frmDmrVoiceEnc.GroupGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None    '禁止宽度自动适应
        ' Wrapping together with AllCellsExceptHeaders auto-sizing lets long names and keys make a
        ' row taller instead of being cut off. AdjustGridSize measures the resulting total height.
        frmDmrVoiceEnc.GroupGrid.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True '可自动换行
        frmDmrVoiceEnc.GroupGrid.AutoSizeRowsMode = _
                     DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders '行高度:正好包住文本内容

        '面板参数设置
        frmDmrVoiceEnc.GroupCountBox.Minimum = 1
        ' The auto-generate count box uses the same record limit AutoGenerateEntries clamps to,
        ' and its current value is pulled into that range.
        frmDmrVoiceEnc.GroupCountBox.Maximum = m_MaxCount
        If frmDmrVoiceEnc.GroupCountBox.Value < 1 Then frmDmrVoiceEnc.GroupCountBox.Value = 1
        If frmDmrVoiceEnc.GroupCountBox.Value > m_MaxCount Then frmDmrVoiceEnc.GroupCountBox.Value = m_MaxCount

        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_InitContacts  261001_110955")
        Return False
    End Function
    Public Function ApplyCaptions() As Boolean
        ' ----------------------------------------------------------------------
        ' 设置面板文本
        ' ----------------------------------------------------------------------

        On Error GoTo ErrHand

        With frmDmrVoiceEnc
            ' All captions are strings from mstrSoftFace. The hints for the same buttons are set
            ' separately in ShowHintForIndex.
            .Text = mstrSoftFace(3128)  ' 主面板标题
            .AddButton.Text = mstrSoftFace(3164)       '新增
            .DeleteButton.Text = mstrSoftFace(3165)    '插入
            .DeleteAllButton.Text = mstrSoftFace(3166)    '删除
            .AutoGenerateButton.Text = mstrSoftFace(3234)    '导入
            .InsertButton.Text = mstrSoftFace(3255)      '复制
            .GroupCountLabel.Text = mstrSoftFace(3235)   '自动生成加密方案个数
            .KeyOnlyCheck.Text = mstrSoftFace(3247)
        End With

        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_ShowFace  261001_110956")
        Return False
    End Function
    Public Sub ReloadEntries()
        ' ----------------------------------------------------------------------
        ' 重新加载数据到列表
        ' ----------------------------------------------------------------------

        If ModeGate.ExtFuncEnabled AndAlso m_MaxCount > 0 Then
            ' Any open edit is dropped without committing, because the array is about to be
            ' rebuilt from the byte image. The m_MaxCount > 0 test means a region has been
            ' configured.
            ClearEditState()  '清空编辑状态

            LoadEntriesFromBuffer()  ' 建立记录数据(数据库:内存)与列表数据(二维数组)的关系

            '显示数据到控件
            RefreshGridRows()
            If m_EntryCount > 0 Then
                frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, 0)   '當前列掃描欄
                frmDmrVoiceEnc.GroupGrid.Rows(0).Selected = True    '列高亮
            End If
        End If
    End Sub
    Private Sub UpdateButtons()
        ' 按钮的使能情况
        frmDmrVoiceEnc.AddButton.Enabled = m_EntryCount < m_MaxCount   '新增:必须小于最大行数
        frmDmrVoiceEnc.InsertButton.Enabled = m_EntryCount < m_MaxCount   '复制:必须小于最大行数
        '插入按钮是否可用:必须2条以上才能用
        frmDmrVoiceEnc.DeleteButton.Enabled = m_EntryCount >= 2
        '删除按钮是否可用:必须2条以上才能用
        frmDmrVoiceEnc.DeleteAllButton.Enabled = m_EntryCount >= 2
        '导入按钮始终可用
        frmDmrVoiceEnc.AutoGenerateButton.Enabled = True
    End Sub
    Public Function RefreshGridRows() As Boolean
        ' ----------------------------------------------------------------------
        ' 加载数据到列表
        ' ----------------------------------------------------------------------
        Dim iRow As Integer
        Dim iRowCnt As Integer

        On Error GoTo ErrHand

        frmDmrVoiceEnc.GroupGrid.Rows.Clear()
        iRowCnt = m_EntryCount
        ' With no entries, one blank row is still shown. CommitCell turns an edit of that row into
        ' the first entry.
        If iRowCnt < 1 Then
            iRowCnt = 1  '至少显示一行
        End If
        For iRow = 0 To iRowCnt - 1

            '增加行
            frmDmrVoiceEnc.GroupGrid.Rows.Add()
            With frmDmrVoiceEnc
                .GroupGrid.Rows(iRow).HeaderCell.Value = CStr(iRow + 1)
                '行隔色
                If iRow Mod 2 <> 0 Then
                    .GroupGrid.Rows(iRow).DefaultCellStyle.BackColor = ColorRowOdd
                Else
                    .GroupGrid.Rows(iRow).DefaultCellStyle.BackColor = ColorRowEven
                End If

                ' Placeholder rows beyond m_EntryCount stay empty. The algorithm column shows
                ' display text, not the stored code.
                If iRow < m_EntryCount Then
                    .GroupGrid(0, iRow).Value = m_Entries(iRow, 1)    '通话方案
                    .GroupGrid(1, iRow).Value = GetAlgorithmText(CInt(Val(m_Entries(iRow, 2))))    '加密方式
                    .GroupGrid(2, iRow).Value = m_Entries(iRow, 3)    '加密密码
                End If
            End With
        Next
        ' Layout is run before AdjustGridSize reads the total row height.
        frmDmrVoiceEnc.GroupGrid.PerformLayout()
        '调整大小
        AdjustGridSize()
        ' CurrentCell is cleared, so each caller selects the row it wants after refreshing.
        frmDmrVoiceEnc.GroupGrid.CurrentCell = Nothing

        UpdateButtons()

        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_DatToShow  261001_110957")
        Return False
    End Function
    ''' <summary>
    ''' Captured on the first AdjustGridSize call and reused afterwards, which keeps the grid's top
    ''' fixed across resizes.
    ''' </summary>
    Private m_GridTop As Integer = -1 '表格的顶部,默认-1表示还没取.
    Public Function AdjustGridSize() As Boolean
        ' ----------------------------------------------------------------------
        ' 元件自适应面板大小
        ' ----------------------------------------------------------------------
        Dim iNeedHeight As Integer
        Dim iAvailHeight As Integer
        Dim iOldBottom As Integer
        Dim iOldRight As Integer
        Dim iWidth As Integer

        On Error GoTo ErrHand

        ' The height is the header plus the larger of the rows' total height and ten template
        ' rows. That is capped by the space below m_GridTop minus a 10-pixel margin, but is never
        ' less than the header plus one row. Example: header 34 and three 28-pixel rows (84)
        ' against 280 give 314; with a 300-pixel client and a top of 40 the space is 250, so the
        ' grid is 250 high.
        If m_GridTop < 0 Then m_GridTop = frmDmrVoiceEnc.GroupGrid.Top
        frmDmrVoiceEnc.GroupGrid.Top = m_GridTop    '不改变纵向起始位置(顶部)
        '停靠方式:上方+左方
        frmDmrVoiceEnc.GroupGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Left

        '-------------------------------------------------------------------
        '  上下(高度) 可用空间
        '-------------------------------------------------------------------
        '理论高度
        iNeedHeight = frmDmrVoiceEnc.GroupGrid.ColumnHeadersHeight + Math.Max(frmDmrVoiceEnc.GroupGrid.Rows.GetRowsHeight(DataGridViewElementStates.None), 10 * frmDmrVoiceEnc.GroupGrid.RowTemplate.Height)

        '面板可用高度
        iAvailHeight = frmDmrVoiceEnc.ClientSize.Height - m_GridTop - 10
        If iAvailHeight < frmDmrVoiceEnc.GroupGrid.ColumnHeadersHeight + frmDmrVoiceEnc.GroupGrid.RowTemplate.Height Then
            '面板至少可以放一行
            iAvailHeight = frmDmrVoiceEnc.GroupGrid.ColumnHeadersHeight + frmDmrVoiceEnc.GroupGrid.RowTemplate.Height
        End If
        '实际高度 = Min(面板高度或数据所需的高度)
        If iNeedHeight > iAvailHeight Then iNeedHeight = iAvailHeight

        '-------------------------------------------------------------------
        '  左右(宽度) 可用空间
        '-------------------------------------------------------------------
        iOldBottom = frmDmrVoiceEnc.GroupGrid.Bottom   '原下边
        ' The old bottom is read before the height changes so that the strip uncovered by
        ' shrinking can be repainted below.
        frmDmrVoiceEnc.GroupGrid.Height = iNeedHeight
        iOldRight = frmDmrVoiceEnc.GroupGrid.Right '原右边
        '调宽:
        iWidth = m_GridWidth
        ' A vertical scrollbar appears when fewer rows are displayed than exist, so the grid is
        ' widened by its width to keep the columns from being squeezed. This is checked only once
        ' the grid's handle exists.
        If frmDmrVoiceEnc.GroupGrid.IsHandleCreated AndAlso _
               frmDmrVoiceEnc.GroupGrid.DisplayedRowCount(False) < frmDmrVoiceEnc.GroupGrid.Rows.Count Then
            '有垂直滚动条的情况下增加宽度
            iWidth += SystemInformation.VerticalScrollBarWidth
        End If
        frmDmrVoiceEnc.GroupGrid.Width = iWidth    '调整宽度不影响横向起始位置
        '若调窄了，重绘原来多余部分
        If frmDmrVoiceEnc.GroupGrid.Right < iOldRight Then
            frmDmrVoiceEnc.Invalidate(New _
                        Rectangle(frmDmrVoiceEnc.GroupGrid.Right, frmDmrVoiceEnc.GroupGrid.Top, _
                                  iOldRight - frmDmrVoiceEnc.GroupGrid.Right, frmDmrVoiceEnc.GroupGrid.Height), False)
        End If
        '若调短了，重绘原来多余部分
        If frmDmrVoiceEnc.GroupGrid.Bottom < iOldBottom Then
            frmDmrVoiceEnc.Invalidate(New _
            Rectangle(frmDmrVoiceEnc.GroupGrid.Left, frmDmrVoiceEnc.GroupGrid.Bottom, frmDmrVoiceEnc.GroupGrid.Width, _
                      iOldBottom - frmDmrVoiceEnc.GroupGrid.Bottom), False)
        End If
        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_AdjustSize  261001_110958")
        Return False

    End Function
    Public Sub OnFormResize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 窗口改变大小时,保持编辑框的位置
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        Call AdjustGridSize() '调整

        ' After a resize, an open editor is moved back over its cell, because the cell's position
        ' on the form may have changed.
        If Not m_Editing OrElse m_EditRow < 0 Then Exit Sub

        If frmDmrVoiceEnc.KeyTextBox.Visible Then
            Call PlaceEditor(frmDmrVoiceEnc.KeyTextBox, m_EditCol, m_EditRow)    '文本输入框
        ElseIf frmDmrVoiceEnc.KeyComboBox.Visible Then
            Call PlaceEditor(frmDmrVoiceEnc.KeyComboBox, m_EditCol, m_EditRow)    '组合框
        End If

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_FormResize  261001_110959")
    End Sub
    Private Sub PlaceEditor(ByVal ctl As Control, ByVal iCol As Integer, ByVal iRow As Integer)
        ' ----------------------------------------------------------------------
        ' 滚动到单元位置并定位编辑框,ctl:数据输入框
        ' ----------------------------------------------------------------------
        Dim dgv As DataGridView = frmDmrVoiceEnc.GroupGrid
        Dim rcCell As Rectangle
        Dim ptCell As Point

        '-------------- 使行可见 --------------
        If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse _
                 iRow >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False) Then
            ' The row is scrolled into view when it lies above the first displayed row or at or
            ' below the last fully displayed one. m_SettingScroll is set around the change so
            ' OnGridScroll does not treat it as a user scroll and end the edit; Finally clears the
            ' flag even on error.
            If dgv.Rows.Count > 0 Then
                m_SettingScroll = True
                Try
                    dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
                Finally
                    m_SettingScroll = False
                End Try
            End If
        End If

        '-------------- 单元显示区域 --------------
        rcCell = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        '-------------- 单元相对于屏幕的起点 --------------
        ptCell = dgv.PointToScreen(rcCell.Location)
        '-------------- 单元相对于Form的起点 --------------
        ptCell = frmDmrVoiceEnc.PointToClient(ptCell)
        '-------------- 把数据输入框定位到格子内 --------------
        ctl.Location = New Point(ptCell.X + 1, ptCell.Y + 1)
        ' The editor sits one pixel inside the cell on each side. The cell rectangle is converted
        ' from grid to screen to form coordinates because the editor's Location is set in form
        ' client coordinates here.
        ctl.Width = rcCell.Width - 2
        ctl.Height = rcCell.Height - 2
        '-------------- 避免数据输入框超出表格范围 --------------
        '取列表内部的右下边框
        Dim iMaxRight As Integer = dgv.Left + dgv.ClientSize.Width - 2
        Dim iMaxBottom As Integer = dgv.Top + dgv.ClientSize.Height - 2
        ' The editor is then clipped so it does not extend past the grid's client area, measured
        ' from dgv.Left and dgv.Top in the same coordinates.
        If ctl.Left + ctl.Width > iMaxRight Then ctl.Width = iMaxRight - ctl.Left
        If ctl.Top + ctl.Height > iMaxBottom Then ctl.Height = iMaxBottom - ctl.Top
    End Sub
    Private m_Editing As Boolean = False      '单元状态:False未编辑,True编辑状态
    Private m_EditRow As Integer = -1       '编辑单元行标
    Private m_EditCol As Integer = -1       '编辑单元列标
    Private m_Exiting As Boolean = False      '控制退出编辑过程时不引发重复进入
    Private m_SettingScroll As Boolean = False      '设定滚动条位置时，不退出编辑状态
    Private m_CanLeaveEdit As Boolean = False      '鼠标移出编辑行时是否可以退出编辑状态
    Private m_FillingCombo As Boolean = False      '正在填充组合框项目
    Private m_HoverArea As Integer = 0          '鼠标所在区域(0:未选, 1:数据区, 2:标题区)
    ''' <summary>
    ''' The -99 starting values are never produced by OnGridMouseMove, so the first pointer move
    ''' always refreshes the prompt.
    ''' </summary>
    Private m_HoverRow As Integer = -99         '鼠标所在行
    Private m_HoverCol As Integer = -99         '鼠标所在列


    Public Sub OnCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        '单元格点击事件
        '显示与先前数据对应的编辑框
        On Error GoTo ErrHand

        ' A click on a header (row or column index below 0) commits and closes any open edit
        ' instead of starting a new one.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            '点击表头:退出编辑状态
            Call EndEditIfActive()
            Exit Sub
        End If

        Dim dgv As DataGridView = CType(sender, DataGridView)    '数据表格
        Dim iRow As Integer = e.RowIndex    '当前行坐标
        Dim iCol As Integer = e.ColumnIndex    '当前列坐标

        If iRow >= frmDmrVoiceEnc.GroupGrid.Rows.Count Then Exit Sub

        '当有已编辑状态时，判断新单元是否是正在编辑的单元
        If m_Editing Then
            ' Clicking another cell commits the current edit first. Clicking the cell already
            ' being edited leaves the editor as it is.
            If iRow <> m_EditRow OrElse iCol <> m_EditCol Then
                '不是正在编辑的单元时，保存已编辑内容
                Call EndEdit(True)
            End If
        End If

        If m_Editing AndAlso iRow = m_EditRow AndAlso iCol = m_EditCol Then
            Exit Sub
        End If

        ' BeginEdit records and highlights the cell. The editor chosen next depends on the column:
        ' a combo for the algorithm, a text box for the name and key.
        Call BeginEdit(iRow, iCol) '设定单元格编辑状态

        If iCol = 1 Then
            '加密方式
            m_FillingCombo = True
            ' m_FillingCombo is set while the items are rebuilt so that OnComboDropDownClosed
            ' ignores events raised meanwhile. The item order must match GetAlgorithmByIndex.
            frmDmrVoiceEnc.KeyComboBox.Items.Clear()
            frmDmrVoiceEnc.KeyComboBox.Items.Add(mstrSoftFace(3242))       '"ARC"
            frmDmrVoiceEnc.KeyComboBox.Items.Add(mstrSoftFace(3243))    '"AES-128"
            frmDmrVoiceEnc.KeyComboBox.Items.Add(mstrSoftFace(3244))    '"AES-256"
            frmDmrVoiceEnc.KeyComboBox.Items.Add(mstrSoftFace(3245))    '"自定义"
            m_FillingCombo = False

            Call InstallDropFilter()   '為下拉列表增加滑鼠過濾
            '组合列表框控件与单元格对齐
            Call PlaceEditor(frmDmrVoiceEnc.KeyComboBox, iCol, iRow)
            Dim strAlgo As String = ""  '当前算法
            ' The placeholder row has no algorithm, so nothing is preselected. Otherwise the row's
            ' current algorithm text is selected when the list contains it.
            If iRow < m_EntryCount Then strAlgo = GetAlgorithmText(CInt(Val(m_Entries(iRow, 2))))
            With frmDmrVoiceEnc.KeyComboBox
                .DropDownStyle = ComboBoxStyle.DropDownList '只能选择
                .SelectedIndex = -1 '取消原选定
                '把已有记录中的状态赋值到 ComboBox 控件
                If strAlgo <> "" AndAlso .Items.Contains(strAlgo) Then
                    .SelectedItem = strAlgo '设置默认选定行
                End If
                .Visible = True
                .BringToFront()    '将控件置于其他重叠控件的最上面
                .Focus()
                ' The list opens straight away. The choice is committed in OnComboDropDownClosed,
                ' not by EndEdit.
                .DroppedDown = True     '打开下拉列表
            End With
        Else
            '通话方案/加密密码
            If iRow < m_EntryCount Then
                ' The text box starts with the stored string (array column iCol + 1) and the caret
                ' at the end. The blank placeholder row starts empty.
                frmDmrVoiceEnc.KeyTextBox.Text = m_Entries(iRow, iCol + 1)
            Else
                frmDmrVoiceEnc.KeyTextBox.Text = ""
            End If
            '文本框
            Call PlaceEditor(frmDmrVoiceEnc.KeyTextBox, iCol, iRow)
            frmDmrVoiceEnc.KeyTextBox.Visible = True
            frmDmrVoiceEnc.KeyTextBox.Focus()
            frmDmrVoiceEnc.KeyTextBox.SelectionStart = Len(frmDmrVoiceEnc.KeyTextBox.Text()) '光标移至末尾
            frmDmrVoiceEnc.KeyTextBox.ScrollToCaret() '防止有大量文字
        End If

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_CellClick  261001_111000")
    End Sub
    Public Sub OnGridMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' ----------------------------------------------------------------------
        ' 单元格鼠标移过事件:在提示行显示列的说明
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        Dim dgv As DataGridView = CType(sender, DataGridView)    '数据表格
        Dim hitInfo As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)     '区域检测:为了计算出单元坐标

        Dim iArea As Integer = 0        '0:未选, 1:数据区, 2:标题区
        Dim iRow As Integer = -1       '行
        Dim iCol As Integer = -1       '列

        '取得实际的行或列
        If hitInfo.Type = DataGridViewHitTestType.ColumnHeader Then
            iArea = 2
            iCol = hitInfo.ColumnIndex     '列表头的当前列
        ElseIf hitInfo.Type = DataGridViewHitTestType.Cell Then
            iArea = 1
            iRow = hitInfo.RowIndex    '数据区行号
            iCol = hitInfo.ColumnIndex     '当前列
        End If
        '位置改变时才更新提示信息
        If iArea <> m_HoverArea OrElse iRow <> m_HoverRow OrElse iCol <> m_HoverCol Then
            m_HoverArea = iArea
            m_HoverRow = iRow
            m_HoverCol = iCol
            If iArea = 1 OrElse iArea = 2 Then
                Call ShowColumnPrompt(dgv.Columns(iCol).Name, 0, iRow)
            Else
                Call ShowColumnPrompt("", 0, -1)
            End If
        End If

        '编辑状态下且在数据区时才处理
        If Not m_Editing OrElse iArea <> 1 Then Exit Sub
        '是否在正在编辑的行
        If iRow = m_EditRow Then
            ' While editing, a pointer over the edited row sets m_CanLeaveEdit; OnEditorMouseLeave
            ' sets it too. A move onto a different data row ends the edit only once the flag is
            ' set.
            m_CanLeaveEdit = True '鼠标在行内移动
            Exit Sub
        End If

        '鼠标未曾进入编辑行时不处理
        If Not m_CanLeaveEdit Then Exit Sub
        ' The flag is cleared before EndEdit, so this path fires once each time the flag is set.
        m_CanLeaveEdit = False
        '退出编辑单元格:编辑&刷新数据&改编辑标志
        Call EndEdit(True)
        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_MouseMove  261001_111001")
    End Sub
    Public Sub OnGridMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 单元格鼠标移出事件:清空提示行
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        '编辑状态下不清空提示行
        If frmDmrVoiceEnc.KeyTextBox.Visible OrElse _
                 frmDmrVoiceEnc.KeyComboBox.Visible Then Exit Sub
        Call ShowColumnPrompt("", 0, -1)

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_MouseLeave  261001_111002")
    End Sub
    Public Sub OnGridMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' ----------------------------------------------------------------------
        ' 单元格点击事件.不是单元格区域点击时，退出编辑状态
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        '点击的位置是否表格以外
        Dim dgv As DataGridView = CType(sender, DataGridView)    '数据表格
        Dim hitInfo As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)

        ' Clicks on cells are handled by OnCellClick. Any other hit, such as empty grid space or a
        ' header, commits and closes the edit.
        If hitInfo.Type = DataGridViewHitTestType.Cell Then Exit Sub
        '退出编辑单元格:编辑&刷新数据&改编辑标志
        Call EndEditIfActive()

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_MouseClick  261001_111003")
    End Sub
    Public Sub OnGridScroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 滚动条位置改变事件:退出编辑状态
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        ' A user scroll moves the cell away from the editor, so the edit is committed and closed.
        ' Scrolls made by PlaceEditor are skipped through m_SettingScroll.
        If m_SettingScroll OrElse Not m_Editing Then Exit Sub

        Call EndEdit(True)
        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_Scroll  261001_111004")
    End Sub
    Public Sub OnGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' ----------------------------------------------------------------------
        ' 编辑行处键盘事件-Enter 保存修改
        ' ESC 放弃修改
        ' ----------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the grid from also acting on the key, for example moving to
            ' the next row on Enter.
            e.SuppressKeyPress = True
            Call EndEdit(True)
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            ' Escape discards the typed text: ClearEditState hides the editor without calling
            ' CommitCell.
            Call ClearEditState()
        End If
    End Sub
    Public Sub OnEditorMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 允许鼠标移出编辑行时退出编辑状态
        ' ----------------------------------------------------------------------
        m_CanLeaveEdit = True
    End Sub

    Public Sub OnEditorLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 文本框失去焦点:退出编辑状态
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        ' Losing focus from the text box commits the edit. When EndEdit itself causes the focus
        ' loss, m_Exiting makes the nested call return at once.
        If Not m_Editing Then Exit Sub

        Call EndEdit(True)
        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->TxtDmrVoiceEnc_1000_LostFocus  261001_111005")
    End Sub
    Public Sub OnComboDropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 加密方式组合框的选择事件
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        ' Ignored while the items are being refilled or when no cell is being edited.
        If m_FillingCombo OrElse Not m_Editing OrElse m_EditRow < 0 OrElse m_EditCol < 0 Then Exit Sub

        Dim cbo As ComboBox = CType(sender, ComboBox)
        ' This is the only place an algorithm choice is committed, because EndEdit commits only
        ' the text columns. Closing the list with nothing selected keeps the current algorithm.
        If Not cbo.SelectedItem Is Nothing Then
            Call CommitCell(m_EditRow, m_EditCol, cbo.SelectedItem.ToString())   '保存算法
        End If

        '把提示信息换成加密方式
        frmDmrVoiceEnc.HintLabel.Text = GetAlgorithmHint(GetRowAlgorithm(m_EditRow))

        ' EndEdit then hides the combo and restores the colors; its own commit step skips column
        ' 1.
        Call EndEdit(True)   '退出编辑状态

        frmDmrVoiceEnc.GroupGrid.Focus()

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->CboDmrVoiceEnc_1000_DropDownClosed  261001_111006")
    End Sub
    Public Sub OnComboLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ----------------------------------------------------------------------
        ' 组合框失去焦点:退出编辑状态
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand
        ' Leaving the combo without choosing from the list still ends the edit, but nothing is
        ' committed for the algorithm column.
        If Not m_Editing Then Exit Sub

        Call EndEdit(True)    '退出编辑状态

        Exit Sub
ErrHand:
        ShowErr("modDmrVoiceEnc->CboDmrVoiceEnc_1000_LostFocus  261001_111007")
    End Sub
    Private Function GetColumnLeft(ByVal iCol As Integer) As Integer
        ' ----------------------------------------------------------------------
        ' 获取列的左坐标
        ' ----------------------------------------------------------------------
        Dim dgv As DataGridView = frmDmrVoiceEnc.GroupGrid
        Dim rcCell As Rectangle, ptCell As Point

        On Error GoTo ErrHand

        ' Out-of-range columns, and any error, fall back to the grid's left edge.
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return dgv.Left

        '单元区域
        rcCell = dgv.GetCellDisplayRectangle(iCol, -1, False)
        ptCell = dgv.PointToScreen(rcCell.Location())    '相对于屏幕的起点
        ptCell = frmDmrVoiceEnc.PointToClient(ptCell)     '相对于Form的起点
        ' The header cell's displayed rectangle is mapped to form coordinates, and the result is
        ' never left of the grid.
        Return Math.Max(dgv.Left, ptCell.X)

ErrHand:
        Return dgv.Left
    End Function
    Friend Function ShowHint(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        ' ---------------------------------------------------------------------------
        ' 显示提示,设定提示内容和左边距
        ' ---------------------------------------------------------------------------
        On Error GoTo ErrHand

        ' Empty text hides the label rather than showing an empty bar.
        If strText = "" Then    '空内容消失
            frmDmrVoiceEnc.HintLabel.Text = ""
            frmDmrVoiceEnc.HintLabel.Visible = False
            Return True
        End If

        Dim iPosLeft As Integer

        If iLeft < 0 Then   '无边距时,从列表开始
            iPosLeft = frmDmrVoiceEnc.GroupGrid.Left
        Else    '若参数指定值
            iPosLeft = iLeft
        End If
        ' The left edge is kept between 8 and the client width minus 208, which leaves at least
        ' 200 pixels for the text; the width then reaches to 8 pixels from the right edge.
        ' Example: a client width of 600 and iLeft 500 give left 392 and width 200. On a form
        ' narrower than 216 pixels the left edge stays at 8.
        iPosLeft = Math.Max(8, Math.Min(iPosLeft, frmDmrVoiceEnc.ClientSize.Width - 8 - 200))

        If iPosLeft < 8 Then iPosLeft = 8
        '位置
        With frmDmrVoiceEnc.HintLabel
            .AutoSize = False    '固定尺寸，不随文本长度改变
            .TextAlign = ContentAlignment.MiddleLeft    '左垂中
            .Left = iPosLeft
            .Width = Math.Max(16, frmDmrVoiceEnc.ClientSize.Width - 8 - iPosLeft)
            .Text = strText
            .Visible = True
        End With
        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DmrVoiceEnc_HintText  261001_111008")
        Return False
    End Function
    Friend Function ShowHintForIndex(ByVal iIndex As Integer) As Boolean
        ' ---------------------------------------------------------------------------
        ' 显示按钮提示
        ' Index:0新增1插入2删除3导入4复制,1000保留原内容,1001自动生成个数
        ' ---------------------------------------------------------------------------

        Select Case iIndex
            ' Each index pairs a hint text with the control whose left edge positions the hint.
            ' Unrecognised indices hide the hint.
            Case 0 '新增
                Return ShowHint(mstrSoftFace(3231), frmDmrVoiceEnc.AddButton.Left)
            Case 1 '插入
                Return ShowHint(mstrSoftFace(3232), frmDmrVoiceEnc.DeleteButton.Left)
            Case 2 '删除
                Return ShowHint(mstrSoftFace(3233), frmDmrVoiceEnc.DeleteAllButton.Left)
            Case 3 '导入
                Return ShowHint(mstrSoftFace(3246), frmDmrVoiceEnc.AutoGenerateButton.Left)
            Case 4 '复制
                Return ShowHint(mstrSoftFace(3256), frmDmrVoiceEnc.InsertButton.Left)
            Case 1000 '保留原内容
                Return ShowHint(mstrSoftFace(3248), frmDmrVoiceEnc.KeyOnlyCheck.Left)
            Case 1001 '自动生成加密方案个数
                Return ShowHint(mstrSoftFace(3235), frmDmrVoiceEnc.GroupCountLabel.Left)
            Case Else
                Return ShowHint("")
        End Select
    End Function
    Public Function ShowColumnPrompt(ByVal strColCode As String, ByVal iPosLeft As Integer, _
             Optional ByVal iRow As Integer = -1) As Boolean
        ' ------------------------------------------------------------------------------------------
        ' 列选中时，显示列的提示信息
        ' ------------------------------------------------------------------------------------------
        Dim iColNo As Integer     '列序号(strColCode前4个字符)
        Dim iLeft As Integer     '新提示信息的左边距

        On Error GoTo ErrHand

        If strColCode = "" Then
            Call ShowHint("")
        Else
            '提示信息
            iColNo = CInt(Val(Mid(strColCode, 1, 4)))
            iLeft = GetColumnLeft(iColNo)    '获取列的左坐标
            Select Case iColNo '列序号
                Case 0 '通话方案
                    ShowHint(mstrSoftFace(3228), iLeft)
                Case 1 '加密方式
                    ShowHint(GetAlgorithmHint(GetRowAlgorithm(iRow)), iLeft)
                Case 2 '加密密码
                    ShowHint(mstrSoftFace(3230), iLeft)
                Case Else
                    ShowHint("")
            End Select
        End If
        Return True

ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_ColPrompts  261001_111009")
        Return False
    End Function
    Public Function BeginEdit(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        ' ---------------------------------------------------------------------------
        ' 进入编辑状态:修改表头颜色，修改单元格颜色
        ' ---------------------------------------------------------------------------

        On Error GoTo ErrHand
        ' Cells out of range are ignored, and the call still returns True.
        If iRow >= 0 AndAlso iRow < frmDmrVoiceEnc.GroupGrid.Rows.Count AndAlso iCol >= 0 AndAlso iCol < frmDmrVoiceEnc.GroupGrid.Columns.Count Then
            m_Editing = True
            m_EditRow = iRow
            m_EditCol = iCol
            m_CanLeaveEdit = False

            ' Header colors are saved only when none are saved yet for that column, so a repeated
            ' BeginEdit on an already highlighted column does not record the highlight as the
            ' original color.
            If Not m_HeaderBackColors.ContainsKey(iCol) Then
                m_HeaderBackColors(iCol) = frmDmrVoiceEnc.GroupGrid.Columns(iCol).HeaderCell.Style.BackColor
            End If
            If Not m_HeaderForeColors.ContainsKey(iCol) Then
                m_HeaderForeColors(iCol) = frmDmrVoiceEnc.GroupGrid.Columns(iCol).HeaderCell.Style.ForeColor
            End If
            ' The header is repainted only when its color actually changes. The row is invalidated
            ' either way to show the light-yellow cell.
            Dim bChanged As Boolean = frmDmrVoiceEnc.GroupGrid.Columns(iCol).HeaderCell.Style.BackColor <> ColorEditHeaderBack
            If bChanged Then
                frmDmrVoiceEnc.GroupGrid.Columns(iCol).HeaderCell.Style.BackColor = ColorEditHeaderBack
                frmDmrVoiceEnc.GroupGrid.Columns(iCol).HeaderCell.Style.ForeColor = ColorEditHeaderFore
            End If
            frmDmrVoiceEnc.GroupGrid.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow
            If bChanged Then frmDmrVoiceEnc.GroupGrid.InvalidateColumn(iCol)
            frmDmrVoiceEnc.GroupGrid.InvalidateRow(iRow)
        End If
        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_Ent_EditStatus  261001_111010")
        Return False
    End Function
    Public Function EndEdit(Optional ByVal bSelectEditedRow As Boolean = True) As Boolean
        ' ----------------------------------------------------------------------
        ' 退出编辑状态:提交数据，恢复表头颜色，恢复单元格颜色
        ' ----------------------------------------------------------------------
        On Error GoTo ErrHand

        ' m_Exiting blocks re-entry: hiding the editor and focusing the grid below raise
        ' LostFocus, which calls EndEdit again while this call is still running.
        If m_Exiting Then Exit Function

        ' There is nothing to close when no edit is active and neither editor is visible.
        If Not m_Editing AndAlso Not frmDmrVoiceEnc.KeyTextBox.Visible AndAlso _
             Not frmDmrVoiceEnc.KeyComboBox.Visible Then Return True

        '退出编辑状态标记
        m_Exiting = True

        If m_Editing AndAlso m_EditRow >= 0 Then
            ' Only the text columns are committed here; the algorithm column is committed when its
            ' list closes. A rejected value is undone in the grid by redrawing the stored text.
            If m_EditCol = 0 OrElse m_EditCol = 2 Then    '通话方案，加密密码
                If Not CommitCell(m_EditRow, m_EditCol, frmDmrVoiceEnc.KeyTextBox.Text) Then
                    If m_EditRow < m_EntryCount AndAlso m_EditRow < frmDmrVoiceEnc.GroupGrid.Rows.Count Then
                        frmDmrVoiceEnc.GroupGrid(m_EditCol, m_EditRow).Value = GetCellText(m_EditRow, m_EditCol)
                    End If
                End If
            End If
        End If

        If m_EditCol >= 0 AndAlso m_EditCol < frmDmrVoiceEnc.GroupGrid.Columns.Count Then
            '恢复列表头颜色
            If m_HeaderBackColors.ContainsKey(m_EditCol) Then
                frmDmrVoiceEnc.GroupGrid.Columns(m_EditCol).HeaderCell.Style.BackColor = m_HeaderBackColors(m_EditCol)
                m_HeaderBackColors.Remove(m_EditCol)
            Else
                frmDmrVoiceEnc.GroupGrid.Columns(m_EditCol).HeaderCell.Style.BackColor = frmDmrVoiceEnc.GroupGrid.ColumnHeadersDefaultCellStyle.BackColor
            End If
            If m_HeaderForeColors.ContainsKey(m_EditCol) Then
                frmDmrVoiceEnc.GroupGrid.Columns(m_EditCol).HeaderCell.Style.ForeColor = m_HeaderForeColors(m_EditCol)
                m_HeaderForeColors.Remove(m_EditCol)
            Else
                frmDmrVoiceEnc.GroupGrid.Columns(m_EditCol).HeaderCell.Style.ForeColor = frmDmrVoiceEnc.GroupGrid.ColumnHeadersDefaultCellStyle.ForeColor
            End If
            frmDmrVoiceEnc.GroupGrid.InvalidateColumn(m_EditCol)
        End If

        '恢复单元格颜色
        If m_EditRow >= 0 And m_EditRow < frmDmrVoiceEnc.GroupGrid.Rows.Count _
          AndAlso m_EditCol >= 0 And m_EditCol < frmDmrVoiceEnc.GroupGrid.Columns.Count Then
            '还原原来的色彩
            If m_EditRow Mod 2 <> 0 Then
                ' The cell's background goes back to the row's alternating color, the same rule
                ' RefreshGridRows uses.
                frmDmrVoiceEnc.GroupGrid.Rows(m_EditRow).Cells(m_EditCol).Style.BackColor = ColorRowOdd
            Else
                frmDmrVoiceEnc.GroupGrid.Rows(m_EditRow).Cells(m_EditCol).Style.BackColor = ColorRowEven
            End If
        End If

        '关闭ComboBox和Txt控件
        frmDmrVoiceEnc.KeyComboBox.Visible = False
        frmDmrVoiceEnc.KeyTextBox.Visible = False

        ' With bSelectEditedRow set, the edited row becomes current and the grid takes focus. That
        ' focus change is one source of the nested EndEdit calls that m_Exiting blocks.
        If m_Editing Then
            If m_EditRow >= 0 Then
                If bSelectEditedRow Then
                    If m_EditRow < frmDmrVoiceEnc.GroupGrid.Rows.Count Then
                        frmDmrVoiceEnc.GroupGrid.CurrentCell = frmDmrVoiceEnc.GroupGrid(0, m_EditRow)
                    End If
                    frmDmrVoiceEnc.GroupGrid.Focus()
                End If
            End If
        End If

        m_Editing = False        '取消编辑状态
        m_EditRow = -1
        m_EditCol = -1
        frmDmrVoiceEnc.GroupGrid.Invalidate()

        m_Exiting = False

        Return True
ErrHand:
        ShowErr("modDmrVoiceEnc->DgvDmrVoiceEnc_0_Exit_EditStatus  261001_091400")
        ' The flag is also cleared on the error path; otherwise every later EndEdit would return
        ' immediately.
        m_Exiting = False

        Return False
    End Function
    Private Sub ClearEditState()
        ' ----------------------------------------------------------------------
        ' 清空单元格的编辑状态(不提交数据)
        ' ----------------------------------------------------------------------

        If m_Editing AndAlso m_EditRow >= 0 Then
            If m_EditRow >= 0 AndAlso m_EditRow < frmDmrVoiceEnc.GroupGrid.Rows.Count _
              AndAlso m_EditCol >= 0 AndAlso m_EditCol < frmDmrVoiceEnc.GroupGrid.Columns.Count Then
                If m_EditRow Mod 2 <> 0 Then
                    frmDmrVoiceEnc.GroupGrid.Rows(m_EditRow).Cells(m_EditCol).Style.BackColor = ColorRowOdd
                Else
                    frmDmrVoiceEnc.GroupGrid.Rows(m_EditRow).Cells(m_EditCol).Style.BackColor = ColorRowEven
                End If
            End If
        End If

        m_Editing = False
        m_EditRow = -1
        m_EditCol = -1
        frmDmrVoiceEnc.KeyComboBox.Visible = False
        frmDmrVoiceEnc.KeyTextBox.Visible = False
        '恢复列表头颜色
        m_HeaderBackColors.Clear()
        m_HeaderForeColors.Clear()
        For Each col As DataGridViewColumn In frmDmrVoiceEnc.GroupGrid.Columns
            col.HeaderCell.Style.BackColor = frmDmrVoiceEnc.GroupGrid.ColumnHeadersDefaultCellStyle.BackColor
            col.HeaderCell.Style.ForeColor = frmDmrVoiceEnc.GroupGrid.ColumnHeadersDefaultCellStyle.ForeColor
        Next
    End Sub
    Public Sub EndEditIfActive()
        ' ----------------------------------------------------------------------
        ' 有编辑状态时,提交当前的编辑内容
        ' ----------------------------------------------------------------------

        If Not m_Editing Then Exit Sub
        '关闭编辑状态
        Call EndEdit(True)

    End Sub

End Module
