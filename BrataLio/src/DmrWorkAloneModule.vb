' Drives the work-alone settings form by mapping its check box and combo boxes onto bytes and bits
' of gbytMcuFlash, with each item's layout read from fixed-width lines in the "DMR_ExtSet" INI
' section. InitializeWorkAlone runs the fixed sequence: load option and check layouts, prepare the
' form, build texts and combo items (SetupForm), copy buffer values into the controls
' (RefreshControls), then install a message filter. The Write*ToBuffer functions copy one control
' back into the buffer, and RefreshFromMirror repeats the buffer-to-control step. The layout
' arrays, item counts and base addresses are module state shared by every routine. While a combo
' list is open, the filter turns mouse position into an item index and shows a hint in
' StatusLabel.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System
Imports System.Windows.Forms

Module DmrWorkAloneModule

    '----------------------------------------------------------------------------------------------------------
    '                                           Const
    '----------------------------------------------------------------------------------------------------------
    Private Const WORKALONE_OPT_EXT_CFG_STR_LEN As Integer = 9 * 12                 ' Length Of Extended Set String - Option
    Private Const WORKALONE_CHK_EXT_CFG_STR_LEN As Integer = 6 * 12                 ' Length Of Extended Set String - Check

    ''' <summary>
    ''' These codes are compared as strings. "1" also serves as the show flag in field 1 of every
    ''' item line, and Option Compare Text makes these comparisons case-insensitive.
    ''' </summary>
    Private Const WORKALONE_OPT_TYPE_ENUM As String = "1"                   ' 选项框类型, 枚举类型
    ''' <summary>
    ''' Items show the stored value plus one with a unit text, while the stored value stays the
    ''' zero-based offset; min 0 and max 4 list "1" to "5" for stored values 0 to 4.
    ''' </summary>
    Private Const WORKALONE_OPT_TYPE_ADD1_MIN As String = "2"               ' 选项框类型: 加1 起算, 以分钟为单位
    Private Const WORKALONE_OPT_TYPE_ADD1_SEC As String = "3"               ' 选项框类型: 加1 起算, 以秒为单位


    '----------------------------------------------------------------------------------------------------------
    '                                         Var for DMR WorkAlone
    '----------------------------------------------------------------------------------------------------------
    Private WORKALONE_OPT_CFG_ADDR0 As Integer
    ''' <summary>
    ''' Set only by LoadOptionConfig; stays 0 until a load succeeds, and zero makes
    ''' RefreshFromMirror skip.
    ''' </summary>
    Private WORKALONE_OPT_ITEM_CNT As Integer
    ''' <summary>
    ''' One row per option item. Field 1 is the show flag, 2 the label text id, 3 the hint text id
    ''' and 4 the hex byte offset (an underscore there marks a two-byte value). Field 5 is the combo
    ''' type, 6 the min, 7 the max and 8 the reset value.
    ''' </summary>
    Private WORKALONE_OPT_CFG_STR(,) As String

    Private WORKALONE_CHK_CFG_ADDR0 As Integer
    Private WORKALONE_CHK_ITEM_CNT As Integer
    ''' <summary>
    ''' One row per check item: field 1 show flag, 2 text id, 4 hex byte offset from
    ''' WORKALONE_CHK_CFG_ADDR0, 5 bit number within that byte.
    ''' </summary>
    Private WORKALONE_CHK_CFG_STR(,) As String

    ''' <summary>
    ''' Parallel to the option rows: option item i drives OptLabels(i) and OptCombos(i), so this
    ''' order must follow the INI item numbering.
    ''' </summary>
    Friend OptLabels As Label() = New Label() {frmDmrWorkAlone.ResponseTimeoutLabel, _
                                                             frmDmrWorkAlone.ReminderTimeLabel, _
                                                             frmDmrWorkAlone.ReminderTypeLabel _
                                                          }
    Friend OptCombos As ComboBox() = New ComboBox() {frmDmrWorkAlone.ResponseTimeoutCombo, _
                                                             frmDmrWorkAlone.ReminderTimeCombo, _
                                                             frmDmrWorkAlone.ReminderTypeCombo _
                                                          }
    ''' <summary>
    ''' Check item i maps to ChkBoxes(i); the refresh loops stop at the shorter of the item count
    ''' and this array, so with one box only item 0 is shown.
    ''' </summary>
    Friend ChkBoxes As CheckBox() = New CheckBox() {frmDmrWorkAlone.SoloWorkCheck}

    '-------------------------------------------------------------------
    '
    '                 DMR WorkAlone
    '
    '-------------------------------------------------------------------
    Public Function InitializeWorkAlone() As Boolean
        ' With extended functions off, the form is left untouched and False is returned.
        If ModeGate.ExtFuncEnabled = False Then Return False

        ' Paired with ProgramOptMask_Dec below. RefreshFromMirror also decrements on its error path
        ' to keep the pair balanced.
        Call ProgramOptMask_Inc()

        ' Both loaders read the same prefix & "_FirAddr" key (here "DmrWorkAlone__FirAddr"), so
        ' check and option offsets are relative to one base address.
        Call LoadOptionConfig("DmrWorkAlone_")    ' Get Option Cfg.
        Call LoadCheckConfig("DmrWorkAlone_")     ' Get CHK Cfg.

        Call Common_PrepareForm(frmDmrWorkAlone)

        ' Combo items must exist before RefreshControls, because ReadOptionsFromBuffer compares
        ' the stored value against Items.Count to pick an index.
        Call SetupForm()
        Call RefreshControls()

        ' Safe to reach on every initialization: the filter is only created and added the first
        ' time.
        Call InstallHoverFilter()

        Call ProgramOptMask_Dec()
        Return True
    End Function

    Public Function SetupForm() As Boolean

        frmDmrWorkAlone.Text = mstrSoftFace(3119)

        ' Texts and visibility are set before auto-sizing so the measured sizes fit the final
        ' captions.
        Call UpdateCheckBoxes()
        Call UpdateOptionCombos()

        Call Common_ControlsAutoSize(frmDmrWorkAlone, 3)

        ' call ControlsLineUp  after Common_ControlsAutoSize  !!!!, or add one ControlsLineUp on the end of Form_Load
        Call Common_ControlsLineUp(frmDmrWorkAlone)

        SetupForm = True
    End Function

    Public Function UpdateCheckBoxes() As Boolean
        Dim i As Integer

        For i = 0 To Math.Min(WORKALONE_CHK_ITEM_CNT - 1, ChkBoxes.Length - 1)
            ' Any field-1 value other than "1" hides the box.
            If WORKALONE_CHK_CFG_STR(i, 1) = WORKALONE_OPT_TYPE_ENUM Then
                ' Val returns 0 for a non-numeric field, so a bad text id still reads entry 0.
                ChkBoxes(i).Text = mstrSoftFace(CInt(Val(WORKALONE_CHK_CFG_STR(i, 2))))

                ChkBoxes(i).Visible = True
            Else
                ChkBoxes(i).Visible = False
            End If
        Next i

        UpdateCheckBoxes = True
    End Function

    Public Function UpdateOptionCombos() As Boolean
        Dim i, j As Integer
        Dim iMinValue, iMaxValue As Integer
        Dim strOptType As String
        Dim strCode As String

        For i = 0 To Math.Min(WORKALONE_OPT_ITEM_CNT - 1, OptCombos.Length - 1)
            If WORKALONE_OPT_CFG_STR(i, 1) = WORKALONE_OPT_TYPE_ENUM Then
                OptLabels(i).Text = mstrSoftFace(CInt(Val(WORKALONE_OPT_CFG_STR(i, 2))))
                OptLabels(i).Visible = True
                OptCombos(i).Visible = True

                strOptType = WORKALONE_OPT_CFG_STR(i, 5)
                iMinValue = CInt(Val(WORKALONE_OPT_CFG_STR(i, 6)))
                iMaxValue = CInt(Val(WORKALONE_OPT_CFG_STR(i, 7)))

                ' Items are cleared before refilling so repeated calls do not duplicate entries.
                OptCombos(i).Items.Clear()

                Select Case strOptType
                    ' Always exactly two entries regardless of min and max, so only the stored
                    ' values min and min+1 can be selected.
                    Case WORKALONE_OPT_TYPE_ENUM          '枚举类型
                        strCode = mstrSoftFace(3266)
                        If strCode Is Nothing Then strCode = ""    ' if not load language, the language resource text was  = Nothing
                        OptCombos(i).Items.Add(strCode)
                        strCode = mstrSoftFace(3267)
                        If strCode Is Nothing Then strCode = ""    ' if not load language, the language resource text was  = Nothing
                        OptCombos(i).Items.Add(strCode)
                    Case WORKALONE_OPT_TYPE_ADD1_MIN          '，加1 起算， 以分钟为单位
                        For j = iMinValue To iMaxValue
                            OptCombos(i).Items.Add(CStr(j + 1) & " " & mstrSoftFace(3265))
                        Next j
                    Case WORKALONE_OPT_TYPE_ADD1_SEC          '，加1 起算， 以秒钟为单位
                        For j = iMinValue To iMaxValue
                            OptCombos(i).Items.Add(CStr(j + 1) & " " & mstrSoftFace(404))
                        Next j
                    ' Unknown types list the raw values; min 2 and max 4 give "2", "3", "4".
                    Case Else
                        For j = iMinValue To iMaxValue
                            OptCombos(i).Items.Add(CStr(j))
                        Next j
                End Select
            Else
                OptLabels(i).Visible = False
                OptCombos(i).Visible = False
            End If
        Next i

        UpdateOptionCombos = True
    End Function


    Public Function RefreshControls() As Boolean

        ' Check boxes are read first because the next step enables the combos from
        ' SoloWorkCheck.Checked.
        Call ReadCheckBoxesFromBuffer()
        Call ReadOptionsFromBuffer()

        Call SetOptionsEnabled(frmDmrWorkAlone.SoloWorkCheck.Checked)

        ' Hides any hover hint left over from the last drop-down.
        Call ShowHoverLabel("", -1)

        RefreshControls = True
    End Function


    Public Function ReadCheckBoxesFromBuffer() As Boolean
        On Error GoTo ERR_HANDLE

        Dim i As Integer
        Dim bCheck As Byte
        Dim iByteOffset, iBitOffset As Integer

        For i = 0 To Math.Min(WORKALONE_CHK_ITEM_CNT - 1, ChkBoxes.Length - 1)
            ' Byte offset is the base plus field 4 read as hex; a base of &H1000 with field "1A"
            ' gives &H101A.
            iByteOffset = WORKALONE_CHK_CFG_ADDR0 + Val("&H" & WORKALONE_CHK_CFG_STR(i, 4))
            bCheck = gbytMcuFlash(iByteOffset)
            ' &HFF is treated as an unprogrammed byte: it is reset to 0 in the buffer as well as
            ' for display, so this read changes gbytMcuFlash.
            If bCheck = &HFF Then
                bCheck = 0
                gbytMcuFlash(iByteOffset) = bCheck
            End If
            iBitOffset = CInt(Val(WORKALONE_CHK_CFG_STR(i, 5)))

            ' A nonzero result of the And converts to True, so any overlap with the arrglBitSet
            ' value for that bit checks the box.
            If (bCheck And (arrglBitSet(iBitOffset))) Then
                ChkBoxes(i).Checked = True
            Else
                ChkBoxes(i).Checked = False
            End If
        Next i

        ReadCheckBoxesFromBuffer = True
        Exit Function

ERR_HANDLE:
        ' Boxes before the failing item keep their new state.
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Chk_BufToCfg 20  261001_091410")
        ReadCheckBoxesFromBuffer = False
    End Function


    Public Function ReadOptionsFromBuffer() As Boolean
        On Error GoTo ERR_HANDLE

        Dim i As Integer
        Dim iByteOffset As Integer
        Dim iOptValue, iMinValue, iMaxValue, iOptResetFlag As Integer
        Dim bIsMultiByte As Boolean

        For i = 0 To Math.Min(WORKALONE_OPT_ITEM_CNT - 1, OptCombos.Length - 1)
            iByteOffset = WORKALONE_OPT_CFG_ADDR0 + Val("&H" & WORKALONE_OPT_CFG_STR(i, 4))
            iMinValue = CInt(Val(WORKALONE_OPT_CFG_STR(i, 6)))
            iMaxValue = CInt(Val(WORKALONE_OPT_CFG_STR(i, 7)))
            iOptResetFlag = CInt(Val(WORKALONE_OPT_CFG_STR(i, 8)))
            ' A single underscore anywhere in field 4 switches to reading two bytes starting at
            ' the offset.
            bIsMultiByte = InStr(WORKALONE_OPT_CFG_STR(i, 4), "_") > 0

            If bIsMultiByte = True Then
                ' Reads the byte at the offset and the following one through TwoU8DatToU16.
                iOptValue = TwoU8DatToU16(gbytMcuFlash(iByteOffset), gbytMcuFlash(iByteOffset + 1))
            Else
                iOptValue = gbytMcuFlash(iByteOffset)
            End If

            ' Min 0 disables the lower bound. Out-of-range values are replaced by field 8 and
            ' written back; with min 1, max 10, reset 5, a stored 255 becomes 5 in the buffer.
            If ((iMinValue <> 0 AndAlso iOptValue < iMinValue) Or (iOptValue > iMaxValue)) Then
                iOptValue = iOptResetFlag
                If bIsMultiByte = True Then
                    Call WriteWord(CUShort(iOptValue), gbytMcuFlash, iByteOffset)
                Else
                    gbytMcuFlash(iByteOffset) = CByte(iOptValue)
                End If
            End If

            ' Combo index is value minus min; min 1 and value 5 select index 4. A value beyond the
            ' list, such as 3 on a two-entry enum combo with min 0, clears the selection.
            If (iOptValue - iMinValue) < (OptCombos(i).Items.Count) Then
                OptCombos(i).SelectedIndex = CInt(iOptValue - iMinValue)
            Else
                OptCombos(i).SelectedIndex = -1
            End If
        Next i

        ReadOptionsFromBuffer = True
        Exit Function

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Opt_BufToCfg 20  261001_091411")
        ReadOptionsFromBuffer = False
    End Function


    Public Function WriteCheckBoxToBuffer(ByVal iIndex As Integer) As Boolean
        On Error GoTo ERR_HANDLE

        Dim iByteOffset, iBitOffset, iOptCheck As Integer

        If iIndex < 0 Then
            WriteCheckBoxToBuffer = False
            Exit Function
        End If

        ' The upper bound uses the item count, not ChkBoxes.Length; an index past the array raises
        ' an error and returns False.
        If iIndex > WORKALONE_CHK_ITEM_CNT - 1 Then
            WriteCheckBoxToBuffer = False
            Exit Function
        End If

        iByteOffset = WORKALONE_CHK_CFG_ADDR0 + Val("&H" & WORKALONE_CHK_CFG_STR(iIndex, 4))
        iBitOffset = CInt(Val(WORKALONE_CHK_CFG_STR(iIndex, 5)))

        iOptCheck = gbytMcuFlash(iByteOffset)

        ' Only the one bit changes: Or with the arrglBitSet value to set it, And with the
        ' arrglBitClr value to clear it, keeping the other bits of the shared byte.
        If ChkBoxes(iIndex).Checked = True Then
            iOptCheck = (iOptCheck Or (arrglBitSet(iBitOffset)))
        Else
            iOptCheck = (iOptCheck And (arrglBitClr(iBitOffset)))
        End If

        gbytMcuFlash(iByteOffset) = CByte(iOptCheck)

        WriteCheckBoxToBuffer = True
        Exit Function

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Chk_CfgToBuf 20  261001_091412")
        WriteCheckBoxToBuffer = False
    End Function

    Public Function WriteOptionToBuffer(ByVal iIndex As Integer) As Boolean
        On Error GoTo ERR_HANDLE

        Dim iByteOffset, iCurOptValue, iMinValue As Integer


        If iIndex < 0 Then
            WriteOptionToBuffer = False
            Exit Function
        End If

        If iIndex > WORKALONE_OPT_ITEM_CNT - 1 Then   ' if more than the cfg string control array, return without save cfg
            WriteOptionToBuffer = False
            Exit Function
        End If

        ' With nothing selected the buffer keeps its current value.
        If (OptCombos(iIndex).SelectedIndex < 0) Then     ' no select, return without set buf
            WriteOptionToBuffer = False
            Exit Function
        End If

        iByteOffset = WORKALONE_OPT_CFG_ADDR0 + Val("&H" & WORKALONE_OPT_CFG_STR(iIndex, 4))
        iMinValue = CInt(Val(WORKALONE_OPT_CFG_STR(iIndex, 6)))

        Dim bIsMultiByte As Boolean = InStr(WORKALONE_OPT_CFG_STR(iIndex, 4), "_") > 0

        ' Inverse of ReadOptionsFromBuffer: min 1 and index 4 store 5.
        iCurOptValue = OptCombos(iIndex).SelectedIndex + iMinValue

        If bIsMultiByte = True Then
            Call WriteWord(CUShort(iCurOptValue), gbytMcuFlash, iByteOffset)
        Else
            ' A value above 255 makes CByte raise an overflow, which reaches ERR_HANDLE and
            ' returns False without writing.
            gbytMcuFlash(iByteOffset) = CByte(iCurOptValue)
        End If

        WriteOptionToBuffer = True
        Exit Function

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Opt_CfgToBuf 20  261001_091413")
        WriteOptionToBuffer = False
    End Function


    ''' <summary>
    ''' Only the combos change state; labels stay enabled.
    ''' </summary>
    Public Function SetOptionsEnabled(ByVal bEnable As Boolean) As Boolean
        Dim i As Integer

        ' Condition Control 
        For i = 0 To Math.Min(WORKALONE_OPT_ITEM_CNT - 1, OptCombos.Length - 1)
            OptCombos(i).Enabled = bEnable
        Next i

        SetOptionsEnabled = True
    End Function


    Public Sub RefreshFromMirror()
        On Error GoTo ERR_HANDLE

        If ModeGate.ExtFuncEnabled = False Then Return
        ' The count is set only by a successful LoadOptionConfig, so this skips the refresh before
        ' the form was ever loaded.
        If WORKALONE_OPT_ITEM_CNT <= 0 Then Return

        Call ProgramOptMask_Inc()

        Call RefreshControls()

        Call ProgramOptMask_Dec()
        Exit Sub

ERR_HANDLE:
        Call ProgramOptMask_Dec()
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_RefreshFromMirror  261001_091415")
    End Sub


    Public Function LoadCheckConfig(ByVal strPrefixFlag As String) As Boolean
        Dim lFirAddr As Integer
        On Error GoTo ERR_HANDLE

        Dim i, j As Integer
        Dim strCode As String

        ' An address value that is missing or not exactly 8 characters aborts loading; the base
        ' address, count and rows then keep their previous values.
        strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        ' The value must be exactly 8 characters. If TryParseHex fails, the previous base
        ' address is kept and loading continues.
        If (strCode <> "Error") AndAlso (Len(strCode) = 8) Then
            If TryParseHex(strCode, lFirAddr, &HFFFFFF) Then
                WORKALONE_CHK_CFG_ADDR0 = lFirAddr
            End If
        Else
            Return False
        End If

        ' IsNumeric accepts decimals, and CInt rounds them to the nearest integer.
        strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_ItemCnt")
        If (strCode <> "Error") AndAlso IsNumeric(strCode) Then
            WORKALONE_CHK_ITEM_CNT = CInt(strCode)
        Else
            WORKALONE_CHK_ITEM_CNT = 0
        End If
        If (WORKALONE_CHK_ITEM_CNT <= 0) Then Return False

        ' ReDim drops all earlier rows. If a later item line is missing or too short, the count
        ' keeps the new value while the rows after it stay Nothing.
        ReDim WORKALONE_CHK_CFG_STR(WORKALONE_CHK_ITEM_CNT - 1, 5)

        For i = 0 To WORKALONE_CHK_ITEM_CNT - 1
            ' Item keys are numbered with four digits; item 2 reads "DmrWorkAlone__Chk_0002".
            strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_" & i.ToString("0000"))
            If (strCode = "Error") Then Return False
            If (Len(strCode) < WORKALONE_CHK_EXT_CFG_STR_LEN) Then Return False

            strCode = Mid(strCode, 1, WORKALONE_CHK_EXT_CFG_STR_LEN)

            ' Field j is characters 1+12j to 12+12j, trimmed; field 4 is characters 49 to 60.
            For j = 0 To 5
                WORKALONE_CHK_CFG_STR(i, j) = Trim(Mid(strCode, 1 + (j * 12), 12))
            Next j
        Next i

        LoadCheckConfig = True
        Exit Function

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Chk_Get_ExtCfg 20  261001_091416")
        LoadCheckConfig = False
    End Function


    Public Function LoadOptionConfig(ByVal strPrefixFlag As String) As Boolean
        Dim lFirAddr As Integer
        On Error GoTo ERR_HANDLE

        Dim i, j As Integer
        Dim strCode As String

        strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        If (strCode <> "Error") AndAlso (Len(strCode) = 8) Then
            If TryParseHex(strCode, lFirAddr, &HFFFFFF) Then
                WORKALONE_OPT_CFG_ADDR0 = lFirAddr
            End If
        Else
            Return False
        End If

        ' Same rules as the check count: missing or non-numeric means 0 and a False return.
        strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_ItemCnt")
        If (strCode <> "Error") AndAlso IsNumeric(strCode) Then
            WORKALONE_OPT_ITEM_CNT = CInt(strCode)
        Else
            WORKALONE_OPT_ITEM_CNT = 0
        End If
        If (WORKALONE_OPT_ITEM_CNT <= 0) Then Return False

        ReDim WORKALONE_OPT_CFG_STR(WORKALONE_OPT_ITEM_CNT - 1, 8)

        For i = 0 To WORKALONE_OPT_ITEM_CNT - 1
            strCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_" & i.ToString("0000"))
            If (strCode = "Error") Then Return False
            If (Len(strCode) < WORKALONE_OPT_EXT_CFG_STR_LEN) Then Return False

            strCode = Mid(strCode, 1, WORKALONE_OPT_EXT_CFG_STR_LEN)

            ' Nine fields, the last (field 8, the reset value) being characters 97 to 108.
            For j = 0 To 8
                WORKALONE_OPT_CFG_STR(i, j) = Trim(Mid(strCode, 1 + (j * 12), 12))
            Next j
        Next i

        LoadOptionConfig = True
        Exit Function

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_Opt_Get_ExtCfg 20  261001_091417")
        LoadOptionConfig = False
    End Function

    '-------------------------------------------------------------------
    '
    '             DmrWorkAlone Help Menu
    ' include:
    '     count left position of the control 
    '     Auto Resize the help menu control for x position 
    '-------------------------------------------------------------------
    Friend Function GetLeftOffsetToForm(ByVal ctl As Control) As Integer
        ' based on the form, count the left position of the control 
        Dim tempCtl As Control = ctl
        ' Adds the Left of the control and each parent until the form is reached, giving an x
        ' relative to the form; a combo at 120 inside a group box at 10 gives 130. A control
        ' outside that form sums up to the top-level window.
        Dim iLeft As Integer = 0

        Do While (tempCtl IsNot Nothing) AndAlso (Not (tempCtl Is My.Forms.m_frmDmrWorkAlone))
            iLeft += tempCtl.Left

            tempCtl = tempCtl.Parent
        Loop

        Return iLeft
    End Function

    Friend Function ShowHoverLabel(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean

        ' Empty text hides the label and ignores iLeft.
        If strText = "" Then
            frmDmrWorkAlone.StatusLabel.Text = ""
            frmDmrWorkAlone.StatusLabel.Visible = False

            ShowHoverLabel = True
            Exit Function
        End If


        ' AutoSize is on before the text changes so Width already fits the new text when the
        ' position is clamped.
        frmDmrWorkAlone.StatusLabel.AutoSize = True
        frmDmrWorkAlone.StatusLabel.Text = strText

        If iLeft >= 0 Then
            ' Keeps the label at least 8 pixels from both client edges. With client width 400 and
            ' label width 150, iLeft 300 becomes 242; a label wider than the client minus 16 is
            ' pinned at 8. A negative iLeft keeps the current position.
            Dim iX As Integer = Math.Max(8, Math.Min(iLeft, frmDmrWorkAlone.ClientSize.Width - 8 - frmDmrWorkAlone.StatusLabel.Width))
            frmDmrWorkAlone.StatusLabel.Left = Math.Max(8, iX)
        End If

        frmDmrWorkAlone.StatusLabel.Visible = True

        ShowHoverLabel = True
    End Function

    Friend Function ShowOptionHint(ByVal iIndex As Integer, Optional ByVal iLeft As Integer = -1) As Boolean
        ' Index 1000 is a special request, not an option item, and shows the fixed text 3273.
        If iIndex = 1000 Then
            ShowHoverLabel(mstrSoftFace(3273), iLeft)
            ShowOptionHint = True
            Exit Function
        End If

        ' if more than the cfg string control array, do nothing
        If iIndex < 0 Then
            ShowOptionHint = False
            Exit Function
        End If
        If iIndex > WORKALONE_OPT_ITEM_CNT - 1 Then
            ShowOptionHint = False
            Exit Function
        End If

        ' An empty field 3 hides the hint.
        If WORKALONE_OPT_CFG_STR(iIndex, 3) = "" Then   ' for blank help strID
            ShowHoverLabel("", iLeft)
        Else
            ShowHoverLabel(mstrSoftFace(CInt(Val(WORKALONE_OPT_CFG_STR(iIndex, 3)))), iLeft)
        End If

        ShowOptionHint = True
    End Function


    Friend Function ShowItemHint(ByVal iOpt As Integer, ByVal iItem As Integer) As Boolean

        ' if more than the cfg string control array, do nothing
        If iOpt < 0 Then
            ShowItemHint = False
            Exit Function
        End If
        If iOpt > WORKALONE_OPT_ITEM_CNT - 1 Then
            ShowItemHint = False
            Exit Function
        End If

        ' A negative item returns the default False.
        If iItem < 0 Then Exit Function
        If iItem > OptCombos(iOpt).Items.Count - 1 Then
            ShowItemHint = False
            Exit Function
        End If


        Dim iSelectIdx As Integer = iItem


        ' Enum combos get a fixed hint per entry: 3268 for the first, 3269 for any other. Other
        ' types show the label text and the hovered item, placed at the combo's left edge.
        If WORKALONE_OPT_CFG_STR(iOpt, 5) = WORKALONE_OPT_TYPE_ENUM Then

            If iSelectIdx = 0 Then
                ShowHoverLabel(mstrSoftFace(3268), GetLeftOffsetToForm(OptCombos(iOpt)))
            Else
                ShowHoverLabel(mstrSoftFace(3269), GetLeftOffsetToForm(OptCombos(iOpt)))
            End If
        Else

            ShowHoverLabel(OptLabels(iOpt).Text & ": " & CStr(OptCombos(iOpt).Items(iSelectIdx)), GetLeftOffsetToForm(OptCombos(iOpt)))

        End If

        ShowItemHint = True
    End Function



    '  End of DmrWorkAlone Help Menu
    ' ----------------------------------------------------------------------


    '-----------------------------------------------------------------------------------
    '
    '          Select 
    '-----------------------------------------------------------------------------------

    Private Structure ComboBoxInfo    ' or CB_GETCOMBOBOXINFO
        ''' <summary>
        ''' CbSize must hold the structure size before GetComboBoxInfo is called; only ListHandle is
        ''' read afterwards.
        ''' </summary>
        Dim CbSize As Int32                 ' The size of the structure, in bytes.
        Dim ItemRect As Drawing.Rectangle     ' The coordinates of the edit box part.
        Dim ButtonRect As Drawing.Rectangle   ' The coordinates of the drop-down arrow bounding box.
        Dim ButtonState As Int32            ' The state of the drop-down arrow button.
        Dim ComboHandle As IntPtr             ' A handle to the combo box.
        Dim EditHandle As IntPtr              ' A handle to the edit control.
        Dim ListHandle As IntPtr              ' A handle to the drop-down list.
    End Structure

    ''' <summary>
    ''' Used only to query the drop-down list; the handle is passed as a 32-bit value via ToInt32.
    ''' </summary>
    Private Declare Function WASendRedraw Lib "user32" Alias "SendMessageA" (ByVal hWnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32

    Private Declare Function WAGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As ComboBoxInfo) As Boolean

    Friend Const WA_WM_MOUSEMOVE As Int32 = &H200
    ''' <summary>
    ''' List box queries for row height and the index of the first visible row.
    ''' </summary>
    Private Const WA_LB_GETITEMHEIGHT As Int32 = &H1A1
    Private Const WA_LB_GETTOPINDEX As Int32 = &H18E

    ''' <summary>
    ''' Returns the drop-down list window of a combo, or IntPtr.Zero when the query fails or raises
    ''' an error.
    ''' </summary>
    Friend Function GetDropListHandle(ByVal cbo As ComboBox) As IntPtr
        On Error GoTo ERR_HANDLE

        Dim tMyCBI As New ComboBoxInfo

        tMyCBI.CbSize = Runtime.InteropServices.Marshal.SizeOf(GetType(ComboBoxInfo))

        If (WAGetComboBoxInfo(cbo.Handle, tMyCBI) = False) Then Return IntPtr.Zero

        Return tMyCBI.ListHandle

ERR_HANDLE:
        Return IntPtr.Zero
    End Function

    Friend Sub HandleDropListHover(ByVal hWndList As IntPtr, ByVal iMouseY As Integer)
        On Error GoTo ERR_HANDLE

        Dim iIndex As Integer = -1, i As Integer
        ' Finds which option combo owns this list window; with several matches the last one wins.
        For i = 0 To Math.Min(WORKALONE_OPT_ITEM_CNT - 1, OptCombos.Length - 1)
            If GetDropListHandle(OptCombos(i)) = hWndList Then
                iIndex = i
            End If
        Next

        If iIndex < 0 Then Exit Sub

        Dim iItemH As Integer
        iItemH = WASendRedraw(hWndList.ToInt32, WA_LB_GETITEMHEIGHT, 0, 0)

        ' Guards the division below against a zero or failed height.
        If iItemH <= 0 Then Exit Sub

        Dim iItem As Integer
        ' Visible top row plus whole rows under the pointer; top index 3, row height 16 and Y 40
        ' give item 5. Rows past the end are rejected by ShowItemHint.
        iItem = WASendRedraw(hWndList.ToInt32, WA_LB_GETTOPINDEX, 0, 0) + iMouseY \ iItemH

        ShowItemHint(iIndex, iItem)
        Exit Sub

ERR_HANDLE:
        Call ShowErr("modDmrWorkAlone->DmrWorkAlone_DropItemHover 20  261001_091421")
    End Sub

    ''' <summary>
    ''' Single filter instance shared by every initialization.
    ''' </summary>
    Private m_objRIG_MouseHook_DmrWorkAlone As DropListHoverFilter

    Friend Function InstallHoverFilter() As Boolean
        If (m_objRIG_MouseHook_DmrWorkAlone IsNot Nothing) Then Return True

        m_objRIG_MouseHook_DmrWorkAlone = New DropListHoverFilter

        Application.AddMessageFilter(m_objRIG_MouseHook_DmrWorkAlone)
        Return True
    End Function


    Friend Class DropListHoverFilter
        Implements IMessageFilter

        ''' <summary>
        ''' On each mouse move, asks every open combo for its list handle and forwards a match. It
        ''' returns False so the list still receives the message and its normal highlighting is
        ''' kept.
        ''' </summary>
        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
            If (m.Msg = WA_WM_MOUSEMOVE) Then
                Dim i As Integer
                For i = 0 To Math.Min(WORKALONE_OPT_ITEM_CNT - 1, OptCombos.Length - 1)
                    If (OptCombos(i).DroppedDown) AndAlso _
                        m.HWnd = GetDropListHandle(OptCombos(i)) Then

                        '  Extract the Y coordinate from the mouse event
                        HandleDropListHover(m.HWnd, (m.LParam.ToInt32() >> 16) And &HFFFF)
                        ' Stops after the first match; HandleDropListHover looks up the owning
                        ' combo again itself.
                        Exit For
                    End If
                Next
            End If

            Return False
        End Function
    End Class

    '-------------------  End of select


End Module
