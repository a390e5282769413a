' Fills frmDmrRwPsd from the gbytMcuFlash mirror and sets its captions from mstrSoftFace.
' InitializeRwPsd runs once when the form loads. It records the check boxes' right edges, then
' sets captions and lists, then loads values. After that, RefreshRwPsdFromMirror reloads only the
' values on each later activation. Every load is wrapped in ProgramOptMask_Inc/Dec, so the form's
' change handlers return early while giPcProgramOptMask is nonzero and do not write the loaded
' values back.
Option Compare Text

Module DmrRwPsdModule

    ''' <summary>
    ''' Every mirror field read here is at a fixed distance from ConfigBaseOffset (+128, +136). With
    ''' ConfigEndOffset the two values bound 4096 bytes, from 540672 to 544767 inclusive.
    ''' </summary>
    Friend ConfigBaseOffset As Integer = 540672
    Friend ConfigEndOffset As Integer = 544767
    ''' <summary>
    ''' This flag is set only after InitializeRwPsd succeeds. Until then RefreshRwPsdFromMirror does
    ''' nothing.
    ''' </summary>
    Friend IsRwPsdInitialized As Boolean = False

    '=== array ===
    Public SnapshotBuffer(1, 17) As Byte
    Public WorkBuffer(1, 17) As Byte
    Public BackupBuffer(1, 17) As Byte

    ''' <summary>
    ''' Holds the right edge of each of chkDmrRwPsd_0 to _2 as first laid out. A value of -1 means
    ''' the edge has not been captured yet. A value of -2 means the box was missing or not AutoSize.
    ''' A captured edge is never recaptured, so later caption changes align to the original edge.
    ''' </summary>
    Private CaptionRightEdges() As Integer = {-1, -1, -1}

    Public Function InitializeRwPsd() As Boolean

        On Error GoTo errExit

        ProgramOptMask_Inc()

        ' The edges must be captured before ApplyRwPsdCaptions changes the texts. AutoSize boxes
        ' resize with their caption, and AlignCheckBoxCaptions later moves each box back to its
        ' captured edge.
        CaptureCheckBoxCaptionEdges()
        ApplyRwPsdCaptions()
        ' LoadRwPsdSettings has no error handler of its own. An error raised inside it jumps to
        ' errExit here, which leaves IsRwPsdInitialized False.
        LoadRwPsdSettings()

        IsRwPsdInitialized = True
        ProgramOptMask_Dec()

        InitializeRwPsd = True
        Exit Function

errExit:
        ProgramOptMask_Dec()
        ShowErr("modDmrRwPsd->DmrRwPsdInitOp  261001_091200")
        InitializeRwPsd = False

    End Function

    Public Function LoadRwPsdSettings() As Boolean
        ' Purpose : Set frmDmrRwPsd controls to current radio mirror data
        Dim intBytesInRecord As Integer

        ProgramOptMask_Inc()

        'If dealer password not valid, reset to 0
        If gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) >= My.Forms.frmDmrRwPsd.cboDealerPsd.Items.Count Then
            ' An out-of-range dealer index is reset in the mirror itself, not only on screen. For
            ' example, with 4 items a stored 7 becomes 0, and item 0 is shown.
            gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) = 0
        End If

        'Dealer
        My.Forms.frmDmrRwPsd.cboDealerPsd.SelectedIndex = gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0)

        'Lock region
        Dim strLycCode As String
        Dim stremptyLyc As String

        ' For LYCG003 the check box follows the INI lock code. Any other sort leaves the check box
        ' untouched and loads the SoftAdj names instead.
        If gstrMcuSort = "LYCG003" Then
            stremptyLyc = ReadIni("Soft_Cfg", "LycCode_Region")
            If stremptyLyc = ("") Then 'Value not in encrypted file
                My.Forms.frmDmrRwPsd.chkDmrRwPsd_2.Checked = False
            Else
                strLycCode = StringSeqDecrypt(stremptyLyc)

                ' Option Compare Text makes this comparison case-insensitive. The box is checked
                ' only when the decrypted INI value matches the code built from gstrTordavikCode30. An
                ' empty INI value leaves it unchecked.
                If (strLycCode = ("LCQ" & gstrTordavikCode30 & "LYC")) Then
                    My.Forms.frmDmrRwPsd.chkDmrRwPsd_2.Checked = True
                Else
                    My.Forms.frmDmrRwPsd.chkDmrRwPsd_2.Checked = False
                End If
            End If

        Else
            Dim iLockInitChannel As String
            iLockInitChannel = ReadIni("Config", "LcqQY")

            Dim strValue As String
            strValue = ReadIni("SoftAdj", "0")
            strValue = Trim(strValue)
            ' A key that is missing, blank after Trim, or reads "Error" keeps the current
            ' gstrSmRwCodeFuncName entry. Comparing a string with Nothing treats an empty string
            ' as equal, so blanks are skipped.
            If strValue <> Nothing AndAlso strValue <> "Error" Then
                gstrSmRwCodeFuncName(0) = strValue
            End If

            strValue = ReadIni("SoftAdj", "1")
            strValue = Trim(strValue)
            If strValue <> Nothing AndAlso strValue <> "Error" Then
                gstrSmRwCodeFuncName(1) = strValue
            End If

            strValue = ReadIni("SoftAdj", "2")
            strValue = Trim(strValue)
            If strValue <> Nothing AndAlso strValue <> "Error" Then
                gstrSmRwCodeFuncName(2) = strValue
            End If

            strValue = ReadIni("SoftAdj", "3")
            strValue = Trim(strValue)
            If strValue <> Nothing AndAlso strValue <> "Error" Then
                gstrSmRwCodeFuncName(3) = strValue
            End If

            strValue = ReadIni("SoftAdj", "4")
            strValue = Trim(strValue)
            If strValue <> Nothing AndAlso strValue <> "Error" Then
                gstrSmRwCodeFuncName(4) = strValue
            End If

        End If

        'Dmr Psd

        strLycCode = ""
        'Psd_3
        If gstrMcuSort <> "LYCG003" Then
            ' Reads one decimal digit per byte, up to 8 bytes, and stops at the first byte of 10
            ' or more. For example, bytes 1, 2, 3, 255 give "123", and a first byte of 255 gives
            ' an empty box. The block at +128, read next, ends just before this one.
            For intBytesInRecord = 0 To 7
                If gbytMcuFlash(ConfigBaseOffset + 136 + intBytesInRecord) >= 10 Then Exit For
                strLycCode = strLycCode & gbytMcuFlash(ConfigBaseOffset + 136 + intBytesInRecord)
            Next
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_6.Text = strLycCode
        End If

        'Psd_2
        If gstrMcuSort <> "LYCG003" Then
            strLycCode = ""
            For intBytesInRecord = 0 To 7
                If gbytMcuFlash(ConfigBaseOffset + 128 + intBytesInRecord) >= 10 Then Exit For
                strLycCode = strLycCode & gbytMcuFlash(ConfigBaseOffset + 128 + intBytesInRecord)
            Next
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_7.Text = strLycCode
        End If

        'Psd_0; Psd_1;
        LoadPasswordFields()

        ProgramOptMask_Dec()

        Return True

    End Function

    ''' <summary>
    ''' Each password holds up to 8 two-byte codes mapped through gstrGbkHanZi. The public
    ''' one starts 32 bytes after the private one.
    ''' </summary>
    Public Function LoadPasswordFields() As Boolean


        'Mdt Id
        My.Forms.frmDmrRwPsd.txtDmrRwPsd_8.Text = DatToShowInfo(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION,
                                                   255)

        'Psd_0:Radio programming Private menu password.
        Dim strPsd As String = ""
        Dim i As Integer
        i = 0
        Dim intTwoBytes As Integer
        Dim intIndex As Integer

        Do
            intIndex = giADDR_FIR_READ_WRITE_CODE + 0 + (i * 2)
            ' The two bytes are combined low byte first. For example, bytes &H31 and &H00 give
            ' code &H0031, which then indexes gstrGbkHanZi.
            intTwoBytes = CInt(gbytMcuFlash(intIndex)) + (CInt(gbytMcuFlash(intIndex + 1)) << 8) 'Byte to code

            ' A code of &H558E or above ends the password, so two bytes of &HFF read as an empty
            ' password.
            If ((intTwoBytes >= &H558E)) Then Exit Do 'empty
            strPsd = strPsd & gstrGbkHanZi(intTwoBytes)
            i += 1
        Loop While (i <= 7) 'no more characters

        My.Forms.frmDmrRwPsd.txtDmrRwPsd_4.Text = strPsd
        ' The text is copied to the first pair of boxes only while grbSmConfig_4 is visible.
        If My.Forms.frmDmrRwPsd.grbSmConfig_4.Visible = True Then
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_0.Text = strPsd
        End If


        'Psd_1:Radio programming Public menu password.
        strPsd = ""
        i = 0
        Do
            intIndex = giADDR_FIR_READ_WRITE_CODE + 32 + (i * 2)
            intTwoBytes = CInt(gbytMcuFlash(intIndex)) + (CInt(gbytMcuFlash(intIndex + 1)) << 8) 'Byte to code

            If ((intTwoBytes >= &H558E)) Then Exit Do 'empty
            strPsd = strPsd & gstrGbkHanZi(intTwoBytes)
            i += 1
        Loop While (i <= 7) 'no more characters

        My.Forms.frmDmrRwPsd.txtDmrRwPsd_5.Text = strPsd
        If My.Forms.frmDmrRwPsd.grbSmConfig_4.Visible = True Then
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_1.Text = strPsd
        End If

        Return True

    End Function

    Public Function ApplyRwPsdCaptions() As Boolean
        ' Purpose : Sets form title, labels and combo boxes

        My.Forms.frmDmrRwPsd.Text = mstrSoftFace(960)

        My.Forms.frmDmrRwPsd.grbSmConfig_0.Text = mstrSoftFace(1436)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_8.Text = mstrSoftFace(1437)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_9.Text = mstrSoftFace(1438)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_10.Text = mstrSoftFace(1439)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_11.Text = mstrSoftFace(1440)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_12.Text = mstrSoftFace(1437)
        My.Forms.frmDmrRwPsd.chkDmrRwPsd_2.Text = mstrSoftFace(1441)

        ' EnableGridHeader selects texts 955-957 and hides grbSmConfig_3; otherwise texts 961-963
        ' are used. Nothing here sets grbSmConfig_3 visible again.
        If EnableGridHeader Then
            My.Forms.frmDmrRwPsd.grbSmConfig_2.Text = mstrSoftFace(955)
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_0.Text = mstrSoftFace(955)
            My.Forms.frmDmrRwPsd.chkDmrRwPsd_0.Text = mstrSoftFace(956)
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_2.Text = mstrSoftFace(957)
            My.Forms.frmDmrRwPsd.grbSmConfig_3.Visible = False
        Else
            My.Forms.frmDmrRwPsd.grbSmConfig_2.Text = mstrSoftFace(961)
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_0.Text = mstrSoftFace(961)
            My.Forms.frmDmrRwPsd.chkDmrRwPsd_0.Text = mstrSoftFace(962)
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_2.Text = mstrSoftFace(963)
        End If

        My.Forms.frmDmrRwPsd.grbSmConfig_3.Text = mstrSoftFace(964)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_1.Text = mstrSoftFace(964)
        My.Forms.frmDmrRwPsd.chkDmrRwPsd_1.Text = mstrSoftFace(965)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_3.Text = mstrSoftFace(966)

        'ITEM LABEL
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_4.Text = mstrSoftFace(961)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_5.Text = mstrSoftFace(964)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_6.Text = mstrSoftFace(968)
        My.Forms.frmDmrRwPsd.lblDmrRwPsd_7.Text = mstrSoftFace(969)

        My.Forms.frmDmrRwPsd.grbSmConfig_4.Text = mstrSoftFace(967)

        My.Forms.frmDmrRwPsd.lblDmrRwPsd_900.Text = mstrSoftFace(1055)

        'Just set the color of the form element
        ApplyFormScale(My.Forms.frmDmrRwPsd,
                           3)

        ' This runs after the captions and the form scaling, because both can change the width of
        ' an AutoSize box.
        AlignCheckBoxCaptions()

        ' The value 16 is &H10, so the first branch needs model &HB4 and an upper nibble of 1 in
        ' gbytRadioIdLow_Cfg. Otherwise, a BacklightTimeout of 1 to 8 shows the box and caps its
        ' length at that many digits. Any other value leaves visibility as designed.
        If gi_RADIO_MODEL = &HB4 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_6.Visible = True
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_6.Visible = True
        ElseIf BacklightTimeout >= 1 AndAlso BacklightTimeout <= 8 Then
            My.Forms.frmDmrRwPsd.lblDmrRwPsd_6.Visible = True
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_6.Visible = True
            My.Forms.frmDmrRwPsd.txtDmrRwPsd_6.MaxLength = BacklightTimeout
        End If

        My.Forms.frmDmrRwPsd.cboDmrRwPsd_0.Items.Clear()
        My.Forms.frmDmrRwPsd.cboDmrRwPsd_1.Items.Clear()
        My.Forms.frmDmrRwPsd.cboDmrRwPsd_2.Items.Clear()

        Dim i As Integer
        For i = 1900 To 2093

            My.Forms.frmDmrRwPsd.cboDmrRwPsd_0.Items.Add(mstrSoftFace(i))
        Next
        My.Forms.frmDmrRwPsd.cboDmrRwPsd_0.SelectedIndex = 0

        ' Texts 2120-2153 give 34 entries, one for each entry in PopulateCityList's tables, so the
        ' index is passed straight through. No province is preselected, so the cleared city list
        ' stays empty until the user picks one.
        For i = 2120 To 2153
            My.Forms.frmDmrRwPsd.cboDmrRwPsd_1.Items.Add(mstrSoftFace(i))
        Next

        If EnableGridEdit Then
            My.Forms.frmDmrRwPsd.grbSmConfig_0.Visible = False
        Else
            My.Forms.frmDmrRwPsd.grbSmConfig_0.Visible = True
        End If

        ' For LYCG003 the group is made 49 high and, unless gbOnlyAdjMode is set, hidden
        ' regardless of EnableGridEdit.
        If gstrMcuSort = "LYCG003" Then
            My.Forms.frmDmrRwPsd.grbSmConfig_0.Height = 49
            If gbOnlyAdjMode = False Then My.Forms.frmDmrRwPsd.grbSmConfig_0.Visible = False
        End If


        Return True

    End Function

    Friend Function CaptureCheckBoxCaptionEdges() As Boolean

        ' Purpose: Capture location of Check Box Captions

        Dim intCtr As Integer
        Dim ChkCtrl As CheckBox

        On Error GoTo errExit

        'Locate captions of radio password Check Boxes
        For intCtr = 0 To 2
            ' Only an edge of -1 is looked up. Any other value, including -2, is kept as it is on
            ' later calls.
            If CaptionRightEdges(intCtr) < 0 Then

                Dim strCtrName As String = "chkDmrRwPsd_" & intCtr
                Dim arrCtrlFound() As Control = My.Forms.frmDmrRwPsd.Controls.Find(strCtrName, True)
                If Not (arrCtrlFound Is Nothing) AndAlso arrCtrlFound.Length > 0 Then
                    ChkCtrl = TryCast(arrCtrlFound(0), CheckBox)
                Else
                    ChkCtrl = Nothing
                End If

                ' Only AutoSize boxes are recorded, because only they change width with their
                ' caption.
                If Not ChkCtrl Is Nothing AndAlso ChkCtrl.AutoSize = True Then
                    CaptionRightEdges(intCtr) = ChkCtrl.Right
                Else
                    CaptionRightEdges(intCtr) = -2
                End If

            End If

        Next

        Return True

errExit:
        ShowErr("modDmrRwPsd->DmrRwPsd_ChkCaptionCapture  261001_175501")
        CaptureCheckBoxCaptionEdges = False

    End Function

    Friend Function AlignCheckBoxCaptions() As Boolean

        ' Purpose: Right align captions of radio password check boxes

        Dim intCtr As Integer
        Dim cnt As Integer = 0
        Dim ChkCtrl As CheckBox

        On Error GoTo errExit

        For intCtr = 0 To 2
            If CaptionRightEdges(intCtr) > 0 Then

                Dim strCtrName As String = "chkDmrRwPsd_" & intCtr
                Dim arrCtrlFound() As Control = My.Forms.frmDmrRwPsd.Controls.Find(strCtrName, True)
                If Not (arrCtrlFound Is Nothing) AndAlso arrCtrlFound.Length > 0 Then
                    ChkCtrl = TryCast(arrCtrlFound(0), CheckBox)
                Else
                    ChkCtrl = Nothing
                End If

                ' A box is moved only when its new Left would be at least 8. For example, an edge
                ' of 200 and a width of 150 give Left 50. A width of 195 would give 5, so that box
                ' stays where it is. The function returns True when at least one box moved.
                If Not ChkCtrl Is Nothing AndAlso (CaptionRightEdges(intCtr) - ChkCtrl.Width) >= 8 Then
                    ChkCtrl.Left = CaptionRightEdges(intCtr) - ChkCtrl.Width
                    cnt += 1
                End If

            End If

        Next

        Return cnt > 0

errExit:
        ShowErr("modDmrRwPsd->DmrRwPsd_AlignChkCaptions  261001_175502")
        AlignCheckBoxCaptions = False

    End Function

    ''' <summary>
    ''' iProvIndex is the province combo's SelectedIndex. An index outside 0-33 raises an error,
    ''' which is handled at errExit.
    ''' </summary>
    Public Function PopulateCityList(ByVal iProvIndex As Integer) As Boolean

        ' Purpose: Set City Table for Configuration Option

        '           iProvIndex - Province table index

        On Error GoTo errExit

        ' Both tables have 34 entries. Indexes 0-3 and 32-33 have no cities.
        Dim arrCityCnt() As String = _
        {"0", "0", "0", "0", "11", "11", "14", "8", "12", "13", "11", "17", "9", _
        "11", "17", "17", "12", "13", "21", "2", "18", "4", "8", "10", "12", "1", _
        "2", "9", "14", "1", "5", "2", "0", "0"}


        Dim arrCityTblStrStart() As String = _
        {"0", "0", "0", "0", "2160", "2171", "2182", "2196", "2204", "2216", "2229", "2240", _
        "2257", "2266", "2277", "2294", "2311", "2323", "2336", "2357", "2359", "2377", "2381", _
        "2389", "2399", "2411", "2412", "2414", "2423", "2437", "2438", "2443", "0", "0"}

        Dim iCount As Integer
        Dim iStart As Integer

        iStart = 0

        My.Forms.frmDmrRwPsd.cboDmrRwPsd_2.Items.Clear()

        iCount = CInt(arrCityCnt(iProvIndex))
        ' For example, index 4 gives 11 cities, mstrSoftFace(2160) to (2170), and index 5 starts
        ' right after at 2171.
        iStart = CInt(arrCityTblStrStart(iProvIndex))

        ' The list was cleared above, so a province with no cities leaves the box empty and
        ' disabled.
        If iCount = 0 Then

            'When no cities defined, disable
            My.Forms.frmDmrRwPsd.cboDmrRwPsd_2.Enabled = False

        Else
            Dim i As Integer
            'A region is selected
            My.Forms.frmDmrRwPsd.cboDmrRwPsd_2.Enabled = True
            For i = 0 To iCount - 1

                My.Forms.frmDmrRwPsd.cboDmrRwPsd_2.Items.Add(mstrSoftFace(iStart + i))
            Next i

        End If

        Return True

errExit:
        ShowErr("modDmrRwPsd->DmrSetCityTbl  261001_091204")
        PopulateCityList = False

    End Function

    Friend Sub RefreshRwPsdFromMirror()

        ' Purpose: This procedure rereads data from the mirror
        '          and updates screen values.

        On Error GoTo errExit

        ' This reloads values only, not captions, and does nothing while ModeGate.ExtFuncEnabled
        ' is False or before initialization has succeeded.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        If IsRwPsdInitialized = False Then Exit Sub

        'Update from mirror
        LoadRwPsdSettings()
        Exit Sub

errExit:
        ShowErr("modDmrRwPsd->DmrRwPsd_RefreshFromMirror  261001_091205")

    End Sub

End Module
