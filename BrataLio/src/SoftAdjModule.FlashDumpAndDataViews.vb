' Shows and saves radio flash data for the SoftAdj form. SaveFlashDump checks configuration bytes
' in FlashImage and, when the image is newer than what the radio reports, writes it to a per-model
' folder as a versioned dump file. ShowMcuFlash, ShowRamData and ShowArrayData copy byte ranges
' into hex grids, one 64 KB page per grid. Each cell turns orange when its value is unchanged and
' red when it differs. OpenFlashViewer passes a buffer to an external viewer process through named
' shared memory, and LoadSoftAdjSettings restores the form's controls from the "SoftAdj" INI
' section. The IsFlashBusy and FileMappingHandle fields guard against re-entry.
Option Compare Text

Imports BrataLio.ChannelParameters
Imports System.IO

Partial Module SoftAdjModule

    ''' <summary>
    ''' One grid page covers 65536 bytes, so an address splits into page = addr \ 65536 and an
    ''' offset inside that page.
    ''' </summary>
    Public Const giFLASH_PAGE_BYTES As Integer = 64 * 1024
    ''' <summary>
    ''' Each grid row holds 16 bytes. The RAM and array views also pass this value as the radix 16
    ''' when parsing cell text.
    ''' </summary>
    Public Const giFLASH_PAGE_COLS As Integer = &H10

    ''' <summary>
    ''' Returns False only when a configuration byte fails its range check; returns True both when a
    ''' dump is written and when none is needed. Model "LYCG003" skips all checks and saving.
    ''' </summary>
    Public Function SaveFlashDump() As Boolean
        Dim bytBuf(4) As Byte, bytBuf2(4) As Byte
        Dim strModelDir As String
        Dim strLaPath As String
        Dim bytBuf3(8) As Byte

        If ModelCode <> "LYCG003" Then
            Dim i0 As Integer
            Dim b0 As Byte
            Dim bCheck As Boolean
            Dim bCheck2 As Boolean

            ' The byte at ConfigFieldDz+4 is the model id. It must equal DeviceId.ModelId and also
            ' names both the folder and the file extension.
            i0 = FlashImage(ConfigFieldDz + 4)

            ' Copies nine bytes from ConfigFieldE; the hex of bytes 1 and 0 becomes the subfolder
            ' name.
            For iCnt = 0 To 8
                bytBuf3(iCnt) = FlashImage(iCnt + ConfigFieldE)
            Next

            ' 开头字节不能为0
            If (bytBuf3(0) And &HF0) = 0 Then
                Return False
            End If
            If (bytBuf3(1) And &HF0) = 0 Then
                Return False
            End If
            ' 型号ID不一致
            If DeviceId.ModelId <> i0 Then
                Return False
            End If

            ' ConfigFieldDz and ConfigFieldG each hold a 5-byte block that gets the same range
            ' checks. Byte 0 must be 0x10..0x99, byte 1 needs a low nibble of 1..13, byte 2 with
            ' bit 0x20 cleared must be 1..31, and byte 3 must be 0x10..0xF0.
            b0 = FlashImage(ConfigFieldDz + 0)
            If b0 < &H10 Or b0 > &H99 Then
                Return False
            End If
            bytBuf(0) = b0

            b0 = FlashImage(ConfigFieldDz + 1)
            If (b0 And &HF) > 13 Or (b0 And &HF) = 0 Then
                Return False
            End If
            bytBuf(1) = b0

            b0 = FlashImage(ConfigFieldDz + 2)
            ' Masking with &HDF ignores bit 0x20, so 0x25 passes as 5. The same bit is removed
            ' again before the file name is built.
            If (b0 And &HDF) = 0 Or (b0 And &HDF) > 31 Then
                Return False
            End If
            bytBuf(2) = b0

            b0 = FlashImage(ConfigFieldDz + 3)
            If b0 < &H10 Or b0 > &HF0 Then
                Return False
            End If
            bytBuf(3) = b0

            bytBuf(4) = FlashImage(ConfigFieldDz + 4)

            b0 = FlashImage(ConfigFieldG + 0)
            If b0 < &H10 Or b0 > &H99 Then
                Return False
            End If
            bytBuf2(0) = b0

            b0 = FlashImage(ConfigFieldG + 1)
            If (b0 And &HF) > 13 Or (b0 And &HF) = 0 Then
                Return False
            End If
            bytBuf2(1) = b0

            b0 = FlashImage(ConfigFieldG + 2)
            If (b0 And &HDF) = 0 Or (b0 And &HDF) > 31 Then
                Return False
            End If
            bytBuf2(2) = b0

            b0 = FlashImage(ConfigFieldG + 3)
            If b0 < &H10 Or b0 > &HF0 Then
                Return False
            End If
            bytBuf2(3) = b0

            bytBuf2(4) = FlashImage(ConfigFieldG + 4)

            ' A dump is saved when the version check matches outright. Otherwise it is saved when
            ' the ConfigFieldG version (bytes 0, 1, 2) is newer than RadioInfoA(2..4), compared
            ' field by field like a number. Example: G = 12 4A 05 against radio 12 4A 03 saves
            ' because byte 2 is greater.
            bCheck2 = False
            bCheck = ProgramSession.IsVersionMatched(DeviceId.ModelId, bytBuf3(0), bytBuf3(1))
            If bCheck = True Then
                bCheck2 = True
            Else
                ' Out-of-range values reported by the radio are replaced with defaults before
                ' comparing, so bad readback cannot block or force the comparison.
                b0 = ProgramSession.RadioInfoA(2)
                If b0 < &H10 Or b0 > &H99 Then
                    ProgramSession.RadioInfoA(2) = &H10 '默认版本号
                End If

                b0 = ProgramSession.RadioInfoA(3)
                If (b0 And &HF) > 13 Or (b0 And &HF) = 0 Then
                    ProgramSession.RadioInfoA(3) = &H4A '默认4A
                End If

                b0 = ProgramSession.RadioInfoA(4)
                If (b0 And &HDF) = 0 Or (b0 And &HDF) > 31 Then
                    ProgramSession.RadioInfoA(4) = 1
                End If

                If bytBuf2(0) > ProgramSession.RadioInfoA(2) Then
                    bCheck2 = True
                ElseIf bytBuf2(0) = ProgramSession.RadioInfoA(2) Then
                    If bytBuf2(1) > ProgramSession.RadioInfoA(3) Then
                        bCheck2 = True
                    ElseIf bytBuf2(1) = ProgramSession.RadioInfoA(3) Then
                        If bytBuf2(2) > ProgramSession.RadioInfoA(4) Then
                            bCheck2 = True
                        ElseIf bytBuf2(2) = ProgramSession.RadioInfoA(4) Then
                            ' On a full tie, DefaultInfoB(6) decides, and only when it is non-zero
                            ' and larger than the radio's value.
                            If DefaultInfoB(6) > ProgramSession.RadioInfoB(6) And DefaultInfoB(6) <> &H0 Then
                                bCheck2 = True
                            End If
                        End If
                    End If
                End If
            End If
            If bCheck2 = True Then
                Dim strPath As String
                Dim strVer As String

                strPath = RadioMain.ToHexByte(bytBuf3(1)) & RadioMain.ToHexByte(bytBuf3(0))

                ' Example: bytBuf2 = 12 4A 05 gives "V1_2_24-10-5". The name continues with two
                ' parts of the FormatCompileTime text and ends with ".la" and the model id.
                strVer = "V" & CStr(bytBuf2(0) >> 4) & "_" & CStr(bytBuf2(0) And &HF)

                ' Removes the 0x20 flag so the number in the file name matches the masked value
                ' that was range-checked.
                If bytBuf2(2) > 32 Then
                    bytBuf2(2) = bytBuf2(2) - 32
                End If
                Dim strDat As String = FormatCompileTime(DefaultInfoB(6))

                strVer = strVer & "_" & CStr(bytBuf2(1) \ &H10 + 20) & "-" & CStr(bytBuf2(1) And &HF) & "-" & CStr(bytBuf2(2)) & Mid(strDat, 1, 3) & "_" & Mid(strDat, 5, 2)
                strVer = strVer & ".la" & CStr(i0)

                strModelDir = CStr(i0)
                strLaPath = "C:\RadioSoft\48164000\Model\" & strModelDir & "\" & strPath & "\"
                If Directory.Exists(strLaPath) = False Then
                    My.Computer.FileSystem.CreateDirectory(strLaPath)
                End If

                ' Deletes every earlier ".la<id>" file that FindMatchingFiles lists in the folder,
                ' so the folder keeps only the dump written next.
                Call FirmwareUpdater.FindMatchingFiles(strLaPath, ".la" & CStr(i0))
                If FirmwareUpdater.MatchedFiles.Count >= 1 Then
                    For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1
                        If FirmwareUpdater.MatchedFiles(i) <> vbNullString Then
                            File.Delete(strLaPath & FirmwareUpdater.MatchedFiles(i))
                        End If
                    Next
                End If


                Call SaveDatFile(FlashImage, strLaPath & strVer)
            End If
        End If

        Return True
    End Function

    Public Function LoadSoftAdjSettings() As Boolean
        Dim strTemp As String

        ' Every control write below sits between IncrementOptMask and DecrementOptMask, and the
        ' pair must stay balanced. The function has no early exit between them.
        Call MultiMain.IncrementOptMask()

        strTemp = IniFile.ReadIniValue("SoftAdj", "ArraySort")
        ' A non-numeric or missing value leaves the combo as it is. A numeric value must be a
        ' valid index for that combo's items.
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_0.SelectedIndex = CInt(strTemp)
            ArraySortIndex = CInt(strTemp)
        End If

        strTemp = IniFile.ReadIniValue("SoftAdj", "PwmNo")
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_1.SelectedIndex = CInt(strTemp)
        End If
        strTemp = IniFile.ReadIniValue("SoftAdj", "PwmDat")
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_2.SelectedIndex = CInt(strTemp)
        End If

        strTemp = IniFile.ReadIniValue("SoftAdj", "DaNo")
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_3.SelectedIndex = CInt(strTemp)
        End If
        strTemp = IniFile.ReadIniValue("SoftAdj", "DaDat")
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_4.SelectedIndex = CInt(strTemp)
        End If

        strTemp = IniFile.ReadIniValue("SoftAdj", "AddrShowCnt")
        ' Unlike the other combos, this one falls back to index 0 when the stored value is not
        ' numeric.
        If IsNumeric(strTemp) = True Then
            frmSoftAdj.cboSoftAdj_7.SelectedIndex = CInt(strTemp)
        Else
            frmSoftAdj.cboSoftAdj_7.SelectedIndex = 0
        End If

        ' Text boxes take the stored string as it is, including an empty string when the key is
        ' absent.
        frmSoftAdj.txtSoftAdj_0.Text = IniFile.ReadIniValue("SoftAdj", "Text_0")
        frmSoftAdj.txtSoftAdj_1.Text = IniFile.ReadIniValue("SoftAdj", "Text_1")
        frmSoftAdj.txtSoftAdj_2.Text = IniFile.ReadIniValue("SoftAdj", "Text_2")
        frmSoftAdj.txtSoftAdj_3.Text = IniFile.ReadIniValue("SoftAdj", "Text_3")
        frmSoftAdj.txtSoftAdj_4.Text = IniFile.ReadIniValue("SoftAdj", "Text_4")
        frmSoftAdj.txtSoftAdj_5.Text = IniFile.ReadIniValue("SoftAdj", "Text_5")
        frmSoftAdj.txtSoftAdj_6.Text = IniFile.ReadIniValue("SoftAdj", "Text_6")
        frmSoftAdj.txtSoftAdj_7.Text = IniFile.ReadIniValue("SoftAdj", "Text_7")
        frmSoftAdj.txtSoftAdj_8.Text = IniFile.ReadIniValue("SoftAdj", "Text_8")
        frmSoftAdj.txtSoftAdj_9.Text = IniFile.ReadIniValue("SoftAdj", "Text_9")
        frmSoftAdj.txtSoftAdj_10.Text = IniFile.ReadIniValue("SoftAdj", "Text_10")

        frmSoftAdj.txtSoftAdj_17.Text = IniFile.ReadIniValue("SoftAdj", "Text_17")
        frmSoftAdj.txtSoftAdj_18.Text = IniFile.ReadIniValue("SoftAdj", "Text_18")
        frmSoftAdj.txtSoftAdj_19.Text = IniFile.ReadIniValue("SoftAdj", "Text_19")
        frmSoftAdj.txtSoftAdj_20.Text = IniFile.ReadIniValue("SoftAdj", "Text_20")

        frmSoftAdj.txtSoftAdj_26.Text = IniFile.ReadIniValue("SoftAdj", "Text_26")
        frmSoftAdj.txtSoftAdj_27.Text = IniFile.ReadIniValue("SoftAdj", "Text_27")

        Call MultiMain.DecrementOptMask()

        Return True
    End Function


    ''' <summary>
    ''' Left-pads with the first character of strFill (a space when it is empty) or cuts to the
    ''' first iLen characters. Example: ("7","0",3) gives "007" and ("12345","0",3) gives "123"; a
    ''' negative iLen gives "".
    ''' </summary>
    Public Function PadLeftString(ByVal strI As String, ByVal strFill As String, ByVal iLen As Integer) As String
        If String.IsNullOrEmpty(strFill) = True Then
            strFill = " "
        End If

        If strFill.Length > 1 Then
            strFill = Mid(strFill, 1, 1)
        End If

        If iLen < 0 Then
            iLen = 0
        End If

        Dim strOutput As String
        If strI.Length < iLen Then
            strOutput = StrDup(iLen - strI.Length, strFill) & strI
        Else
            strOutput = Mid(strI, 1, iLen)
        End If

        Return strOutput
    End Function

    ''' <summary>
    ''' Mirror of PadLeftString with the fill added on the right. Example: ("AB","-",4) gives
    ''' "AB--"; longer input is still cut to its first iLen characters.
    ''' </summary>
    Public Function PadRightString(ByVal strI As String, ByVal strFill As String, ByVal iLen As Integer) As String
        If String.IsNullOrEmpty(strFill) = True Then
            strFill = " "
        End If

        If strFill.Length > 1 Then
            strFill = Mid(strFill, 1, 1)
        End If

        If iLen < 0 Then
            iLen = 0
        End If

        Dim strOutput As String
        If strI.Length < iLen Then
            strOutput = strI & StrDup(iLen - strI.Length, strFill)
        Else
            strOutput = Mid(strI, 1, iLen)
        End If

        Return strOutput
    End Function


    ''' <summary>
    ''' Writes a byte as hex into one cell. With bSetColor it compares against the previous text:
    ''' orange means the same value, red means changed or previous text not parseable as hex.
    ''' Out-of-range cells and any exception are ignored.
    ''' </summary>
    Public Sub SetGridCell(ByVal dgv As System.Windows.Forms.DataGridView, ByVal iCol As Integer, ByVal iRow As Integer, ByVal bytDatBuf As Byte, ByVal bSetColor As Boolean)
        Try
            If dgv Is Nothing Then Return
            If iRow < 0 OrElse iRow >= dgv.RowCount Then Return
            If iCol < 0 OrElse iCol >= dgv.ColumnCount Then Return

            If bSetColor = True Then
                Dim bytTemp As Byte
                Dim objDat As Object
                objDat = dgv.Item(iCol, iRow).Value
                dgv.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
                ' Previous cell text is parsed as hex, so "3F" matches a new byte 0x3F and keeps
                ' the cell orange.
                If objDat IsNot Nothing AndAlso Byte.TryParse(CStr(objDat), Globalization.NumberStyles.HexNumber, Nothing, bytTemp) Then
                    If bytDatBuf = bytTemp Then
                        dgv.Item(iCol, iRow).Style.ForeColor = Color.Orange
                    Else
                        dgv.Item(iCol, iRow).Style.ForeColor = Color.Red
                    End If
                Else
                    dgv.Item(iCol, iRow).Style.ForeColor = Color.Red
                End If
            Else
                dgv.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Only scrolls when the row exists; any exception from setting the scroll position is
    ''' swallowed.
    ''' </summary>
    Public Sub ScrollGridToRow(ByVal dgv As System.Windows.Forms.DataGridView, ByVal iRow As Integer)
        Try
            If dgv IsNot Nothing AndAlso iRow >= 0 AndAlso iRow < dgv.RowCount Then
                dgv.FirstDisplayedScrollingRowIndex = iRow
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills the flash page grids for addresses iStartAddr..iEndAddr. Returns False when busy, when
    ''' display is disabled and not forced, when the range is empty after clamping, or on error.
    ''' </summary>
    Public Function ShowMcuFlash(ByVal arrbytBuf() As Byte, ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        Dim iCnt As Integer, iCol As Integer, iRow As Integer, iPage As Integer
        Dim bytDatBuf As Byte
        Dim dgv As System.Windows.Forms.DataGridView = Nothing
        Dim iMaxAddr As Integer
        Dim iTotalPages As Integer

        On Error GoTo LblErr

        ' Application.DoEvents in the loop can let a second call start; IsFlashBusy turns that
        ' call away. Every exit path below must clear the flag.
        If IsFlashBusy <> False Then
            Return False
        Else
            IsFlashBusy = True
        End If

        ' The highest address shown is the smaller of BufferLimit-1 and the last index of
        ' arrbytBuf.
        iMaxAddr = BufferLimit - 1
        If arrbytBuf IsNot Nothing AndAlso arrbytBuf.Length > 0 AndAlso arrbytBuf.Length - 1 < iMaxAddr Then
            iMaxAddr = arrbytBuf.Length - 1
        End If
        If iMaxAddr < 0 Then iMaxAddr = 0

        ' Rounds up to whole pages. Example: iMaxAddr 0x1FFFF gives (0x20000+0xFFFF)\0x10000 = 2
        ' pages.
        iTotalPages = (iMaxAddr + 1 + giFLASH_PAGE_BYTES - 1) \ giFLASH_PAGE_BYTES

        If ArrayTxEnabled = False And bForceShow = False Then
            IsFlashBusy = False
            Return False
        End If
        If iStartAddr < 0 Then iStartAddr = 0
        If iStartAddr > iMaxAddr Then iStartAddr = iMaxAddr
        If iEndAddr > iMaxAddr Then iEndAddr = iMaxAddr

        If iStartAddr > iEndAddr Then
            IsFlashBusy = False
            Return False
        End If
        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 0

        iPage = iStartAddr \ giFLASH_PAGE_BYTES
        If iPage >= 0 And iPage < iTotalPages Then
            frmSoftAdj.tblFlashDat_0.SelectedIndex = iPage
            ' Each tab page is expected to hold a grid named "dgvFlashDat_<page>"; if it is
            ' missing, dgv stays Nothing and that page's cells are skipped by SetGridCell.
            dgv = CType(frmSoftAdj.tblFlashDat_0.TabPages(iPage).Controls("dgvFlashDat_" & CStr(iPage)), System.Windows.Forms.DataGridView)
            If dgv IsNot Nothing Then
                Call ScrollGridToRow(dgv, (iStartAddr Mod giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS)
            End If
        End If

        Dim iFirstPage As Integer = iStartAddr \ giFLASH_PAGE_BYTES
        Dim iLastPage As Integer = iEndAddr \ giFLASH_PAGE_BYTES
        Dim iPageCount As Integer = iLastPage - iFirstPage + 1
        Dim bShowProgress As Boolean = (iPageCount > 1)
        Dim iLastPageIdx As Integer = -1
        Dim iPagesDone As Integer = 0

        For iCnt = iStartAddr To iEndAddr
            If arrbytBuf Is Nothing OrElse iCnt >= arrbytBuf.Length Then Exit For

            bytDatBuf = arrbytBuf(iCnt)
            ' Example: address 0x12345 maps to page 1, row 0x2345\16 = 564, column 5.
            iCol = iCnt Mod giFLASH_PAGE_COLS
            iPage = iCnt \ giFLASH_PAGE_BYTES
            iRow = (iCnt Mod giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS

            If iPage >= 0 And iPage < iTotalPages Then
                ' Layout is suspended per grid and resumed when the loop moves to the next page,
                ' so only one grid is suspended at a time.
                If iPage <> iLastPageIdx Then
                    If dgv IsNot Nothing Then dgv.ResumeLayout()
                    dgv = CType(frmSoftAdj.tblFlashDat_0.TabPages(iPage).Controls("dgvFlashDat_" & CStr(iPage)), System.Windows.Forms.DataGridView)
                    iLastPageIdx = iPage
                    If dgv IsNot Nothing Then dgv.SuspendLayout()
                    iPagesDone += 1
                    ' Progress text and DoEvents run only once per page and only for ranges
                    ' spanning more than one page.
                    If bShowProgress Then
                        frmSoftAdj.lblSoftAdj_16.Text = "FLASH显示中... " & CStr(iPagesDone) & "/" & CStr(iPageCount) & " 页"
                        frmSoftAdj.lblSoftAdj_16.Update()
                        Application.DoEvents()
                    End If
                End If
                Call SetGridCell(dgv, iCol, iRow, bytDatBuf, True)
            End If
        Next

        If dgv IsNot Nothing Then dgv.ResumeLayout()
        If bShowProgress Then
            frmSoftAdj.lblSoftAdj_16.Text = ""
            frmSoftAdj.lblSoftAdj_16.Update()
        End If
        IsFlashBusy = False
        Return True
' The error path resumes layout, clears the busy flag and reports the address and cell being
' written when the error occurred.
LblErr:
        If dgv IsNot Nothing Then dgv.ResumeLayout()
        If bShowProgress Then
            frmSoftAdj.lblSoftAdj_16.Text = ""
        End If
        IsFlashBusy = False
        Call ErrorHint.ShowErrorHint("modSoftAdj->ShowMcuFlash" & vbNewLine & _
                "iCnt=0x" & Hex(iCnt) & " iPage=" & CStr(iPage) & " iRow=" & CStr(iRow) & " iCol=" & CStr(iCol) & vbNewLine & _
                "giMCU_FLASH_CNT=" & CStr(BufferLimit) & vbNewLine & _
                "arrbytBuf.Length=" & CStr(If(arrbytBuf Is Nothing, -1, arrbytBuf.Length)) & vbNewLine & _
                "Err:" & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Needs at least 16 bytes and allows one viewer at a time, tracked through FileMappingHandle.
    ''' On success a 500 ms timer and the process Exited event take over the rest of the work.
    ''' </summary>
    Public Function OpenFlashViewer(ByVal arrbytBuf() As Byte) As Boolean
        Dim viewer As New ViewerSession()
        Dim hMap As IntPtr = IntPtr.Zero
        Dim pView As IntPtr = IntPtr.Zero

        If arrbytBuf Is Nothing OrElse arrbytBuf.Length <= 0 Then
            Return False
        End If
        If arrbytBuf.Length < giFLASH_PAGE_COLS Then
            Return False
        End If

        If FileMappingHandle <> IntPtr.Zero Then
            MsgBox("FLASH查看器已打开,请先关闭它再重新打开。", MsgBoxStyle.Information, StringTable.Texts(70))
            Return False
        End If

        ' The viewer executable must exist at this fixed path, or the function stops before
        ' creating any shared memory.
        Dim strExePath As String = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\FlashViewer.exe"

        If File.Exists(strExePath) = False Then
            MsgBox("260714_070151 未找到FlashViewer.exe:" & vbCrLf & strExePath, MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If

        ' Mapping size is a 16-byte header plus the data. The 64-bit size is passed as high and
        ' low 32-bit halves, and protection 4 requests read-write pages.
        Dim mapSize As Long = 16L + arrbytBuf.Length
        ' The name includes this process's id and is passed to the viewer as its only argument, so
        ' both sides open the same mapping.
        Dim mapName As String = "Local\STM_FlashView_" & CStr(System.Diagnostics.Process.GetCurrentProcess().Id)

        hMap = CreateFileMapping(IntPtr.Zero, IntPtr.Zero, 4, CUInt(mapSize >> 32), CUInt(mapSize And &HFFFFFFFFL), mapName)
        If hMap = IntPtr.Zero Then
            MsgBox("创建共享内存失败", MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If

        ' A failed view closes the mapping handle right away, so nothing stays open when False is
        ' returned.
        pView = MapViewOfFile(hMap, FILE_MAP_ALL_ACCESS, 0, 0, IntPtr.Zero)
        If pView = IntPtr.Zero Then
            CloseHandle(hMap)
            MsgBox("映射共享内存失败", MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If

        ' Header layout: "FLSH" at offsets 0..3, the data length as Int32 at 4, zeros at 8 and 12,
        ' and the bytes themselves from offset 16.
        System.Runtime.InteropServices.Marshal.WriteByte(pView, 0, Asc("F"))
        System.Runtime.InteropServices.Marshal.WriteByte(pView, 1, Asc("L"))
        System.Runtime.InteropServices.Marshal.WriteByte(pView, 2, Asc("S"))
        System.Runtime.InteropServices.Marshal.WriteByte(pView, 3, Asc("H"))
        System.Runtime.InteropServices.Marshal.WriteInt32(pView, 4, arrbytBuf.Length)
        System.Runtime.InteropServices.Marshal.WriteInt32(pView, 8, 0)
        System.Runtime.InteropServices.Marshal.WriteInt32(pView, 12, 0)
        System.Runtime.InteropServices.Marshal.Copy(arrbytBuf, 0, pView + 16, arrbytBuf.Length)

        frmSoftAdj.lblSoftAdj_16.Text = "已打开FLASH查看器,关闭后自动同步..."
        frmSoftAdj.lblSoftAdj_16.Update()

        ' Past this point FileMappingHandle is non-zero, which makes further calls show the
        ' "already open" message. It holds the view pointer, and MappedViewPointer holds the
        ' mapping handle.
        FileMappingHandle = pView
        MappedViewPointer = hMap
        ' Keeps a reference to the caller's array together with the mapping for the tick and exit
        ' handlers.
        MappedFileData = arrbytBuf
        ProgressTimer = New Timer()
        ProgressTimer.Interval = 500
        AddHandler ProgressTimer.Tick, AddressOf FlashViewerEvents.TickHandlers.OnTick
        ProgressTimer.Start()

        Dim psi As New System.Diagnostics.ProcessStartInfo()
        psi.FileName = strExePath
        psi.Arguments = mapName
        psi.UseShellExecute = False
        viewer.ViewerProcess = System.Diagnostics.Process.Start(psi)
        ' SynchronizingObject makes Exited run on the form's thread, so the handler can touch the
        ' form directly.
        viewer.ViewerProcess.SynchronizingObject = frmSoftAdj
        viewer.ViewerProcess.EnableRaisingEvents = True
        AddHandler viewer.ViewerProcess.Exited, AddressOf viewer.OnViewerExited

        Return True
    End Function

    ''' <summary>
    ''' Fills the two RAM grids, 64 KB each, from RamBuffer and colours each cell like SetGridCell.
    ''' Addresses of 128 KB and above are skipped. The caller must keep the range inside RamBuffer
    ''' and inside the grids' rows, because nothing here clamps it.
    ''' </summary>
    Public Function ShowRamData(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        Dim iCnt As Integer, iCol As Integer, iRow As Integer
        Dim bytDatBuf As Byte, bytDgvDat As Byte

        If ArrayTxEnabled = False And bForceShow = False Then
            Return False
        End If

        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 1
        ' Scrolls the grid holding iStartAddr and selects its tab; a start of 128 KB or more
        ' changes neither.
        If iStartAddr < giFLASH_PAGE_BYTES Then
            frmSoftAdj.dgvRamDat_0.FirstDisplayedScrollingRowIndex = iStartAddr \ giFLASH_PAGE_COLS
            frmSoftAdj.tabctlSoftAdj_3.SelectedIndex = 0
        ElseIf iStartAddr < 2 * giFLASH_PAGE_BYTES Then
            frmSoftAdj.dgvRamDat_1.FirstDisplayedScrollingRowIndex = (iStartAddr - giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS
            frmSoftAdj.tabctlSoftAdj_3.SelectedIndex = 1
        End If

        For iCnt = iStartAddr To iEndAddr
            bytDatBuf = RamBuffer(iCnt)
            iCol = iCnt Mod giFLASH_PAGE_COLS

            If iCnt < giFLASH_PAGE_BYTES Then
                iRow = iCnt \ giFLASH_PAGE_COLS
                ' Current cell text is parsed as hex before being overwritten, so the colour shows
                ' whether the byte changed since the last display.
                bytDgvDat = Convert.ToByte(CStr(frmSoftAdj.dgvRamDat_0.Item(iCol, iRow).Value), giFLASH_PAGE_COLS)
                frmSoftAdj.dgvRamDat_0.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
                If bytDatBuf = bytDgvDat Then
                    frmSoftAdj.dgvRamDat_0.Item(iCol, iRow).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvRamDat_0.Item(iCol, iRow).Style.ForeColor = Color.Red
                End If
            ElseIf iCnt < 2 * giFLASH_PAGE_BYTES Then
                iRow = (iCnt - giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS
                bytDgvDat = Convert.ToByte(CStr(frmSoftAdj.dgvRamDat_1.Item(iCol, iRow).Value), giFLASH_PAGE_COLS)
                frmSoftAdj.dgvRamDat_1.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
                If bytDatBuf = bytDgvDat Then
                    frmSoftAdj.dgvRamDat_1.Item(iCol, iRow).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvRamDat_1.Item(iCol, iRow).Style.ForeColor = Color.Red
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Same layout and colouring as ShowRamData, but reads ArrayBuffer into the array grids on the
    ''' third tab. The same caller range limits apply.
    ''' </summary>
    Public Function ShowArrayData(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        Dim iCnt As Integer, iCol As Integer, iRow As Integer
        Dim bytDatBuf As Byte, bytDgvDat As Byte

        If ArrayTxEnabled = False And bForceShow = False Then
            Return False
        End If

        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 2
        ' Start addresses below 64 KB go to the first array grid and those from 64 KB to 128 KB to
        ' the second, with row = offset \ 16.
        If iStartAddr < giFLASH_PAGE_BYTES Then
            frmSoftAdj.dgvArrayDat_0.FirstDisplayedScrollingRowIndex = iStartAddr \ giFLASH_PAGE_COLS
            frmSoftAdj.tabctlSoftAdj_4.SelectedIndex = 0
        ElseIf iStartAddr < 2 * giFLASH_PAGE_BYTES Then
            frmSoftAdj.dgvArrayDat_1.FirstDisplayedScrollingRowIndex = (iStartAddr - giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS
            frmSoftAdj.tabctlSoftAdj_4.SelectedIndex = 1
        End If

        For iCnt = iStartAddr To iEndAddr
            bytDatBuf = ArrayBuffer(iCnt)
            iCol = iCnt Mod giFLASH_PAGE_COLS

            If iCnt < giFLASH_PAGE_BYTES Then
                iRow = iCnt \ giFLASH_PAGE_COLS
                ' Old cell text is read back as hex before the write; equal values turn orange and
                ' changed values turn red.
                bytDgvDat = Convert.ToByte(CStr(frmSoftAdj.dgvArrayDat_0.Item(iCol, iRow).Value), giFLASH_PAGE_COLS)
                frmSoftAdj.dgvArrayDat_0.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
                If bytDatBuf = bytDgvDat Then
                    frmSoftAdj.dgvArrayDat_0.Item(iCol, iRow).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvArrayDat_0.Item(iCol, iRow).Style.ForeColor = Color.Red
                End If
            ElseIf iCnt < 2 * giFLASH_PAGE_BYTES Then
                iRow = (iCnt - giFLASH_PAGE_BYTES) \ giFLASH_PAGE_COLS
                bytDgvDat = Convert.ToByte(CStr(frmSoftAdj.dgvArrayDat_1.Item(iCol, iRow).Value), giFLASH_PAGE_COLS)
                frmSoftAdj.dgvArrayDat_1.Item(iCol, iRow).Value = RadioMain.ToHexByte(bytDatBuf)
                If bytDatBuf = bytDgvDat Then
                    frmSoftAdj.dgvArrayDat_1.Item(iCol, iRow).Style.ForeColor = Color.Orange
                Else
                    frmSoftAdj.dgvArrayDat_1.Item(iCol, iRow).Style.ForeColor = Color.Red
                End If
            End If
        Next

        Return True
    End Function

End Module
