' Links the fixed controls on frmDmrConfig to bytes in gbytMcuFlash. There are six option
' controls, each with a label, and five check boxes. What each control shows, where it sits, which
' byte it uses and its allowed range come from fixed-width INI records. LoadDmrConfig is the entry
' point: it reads the option table and then the check table, lays out the form, copies the buffer
' into the controls, installs a message filter for combo drop-downs and only then sets IsActive.
' Changes go back to the buffer one control at a time through WriteCheckToBuffer and
' WriteOptionToBuffer. A single label shows hover hints. Because of Option Compare Text, string
' tests such as = "Error" and = "1" ignore case.
Option Compare Text

Imports System.Math
Imports System.Runtime.InteropServices

Module DmrConfigModule
#Region "DMR_Config_Const"
    ''' <summary>
    ''' An option record holds nine fields of 12 characters each (9 × 12 = 108). The X and Y
    ''' constants are pixel positions: the left edge of the first column, the pitch between columns,
    ''' the offset from a label to its control, and the pitch between rows.
    ''' </summary>
    Private Const DMRCONFIG_OPT_EXT_CFG_STR_LEN As Integer = 108
    Private Const DMRCONFIG_OPT_EXT_CFG_X_FIR As Integer = 36
    Private Const DMRCONFIG_OPT_EXT_CFG_X_SPACE As Integer = 410
    Private Const DMRCONFIG_OPT_LABEL_X_SPACE As Integer = 220
    Private Const DMRCONFIG_OPT_EXT_CFG_Y_SPACE As Integer = 36
#End Region

#Region "DMR_Config_Var"
    ''' <summary>
    ''' FirAddr is the base index into gbytMcuFlash; each row's hex offset in field 4 is added to
    ''' it. RowY_Fir is the top of the first layout row, LineCnt is how many items share one row,
    ''' and ItemCnt is how many records were read.
    ''' </summary>
    Private g_iDmrConfig_Opt_HadExtCfg_FirAddr As Integer
    Private g_iDmrConfig_Opt_HadExtCfg_RowY_Fir As Integer
    Private g_iDmrConfig_Opt_HadExtCfg_LineCnt As Integer
    Private g_iDmrConfig_Opt_HadExtCfg_ItemCnt As Integer
    ''' <summary>
    ''' Holds one row per option with nine trimmed fields. Field 1 = "1" makes the item visible.
    ''' Fields 2 and 3 are lookup indexes for the label text and the hint text. Field 4 is the hex
    ''' offset. Field 5 must be empty for the item to be loaded or stored. Fields 6, 7 and 8 are the
    ''' low bound, the high bound and the default value.
    ''' </summary>
    Private g_strDmrConfig_Opt_HadExtCfg(,) As String
#End Region

#Region "DMR_Config_Chk_Const"
    ''' <summary>
    ''' A check record holds six 12-character fields (6 × 12 = 72). Check boxes start further right
    ''' than option labels but use the same column and row pitch.
    ''' </summary>
    Private Const DMRCONFIG_CHK_EXT_CFG_STR_LEN As Integer = 72
    Private Const DMRCONFIG_CHK_EXT_CFG_X_FIR As Integer = 255
    Private Const DMRCONFIG_CHK_EXT_CFG_X_SPACE As Integer = 410
    Private Const DMRCONFIG_CHK_EXT_CFG_Y_SPACE As Integer = 36
#End Region

#Region "DMR_Config_Chk_Var"
    Private g_iDmrConfig_Chk_HadExtCfg_FirAddr As Integer
    Private g_iDmrConfig_Chk_HadExtCfg_RowY_Fir As Integer
    Private g_iDmrConfig_Chk_HadExtCfg_LineCnt As Integer
    Private g_iDmrConfig_Chk_HadExtCfg_ItemCnt As Integer
    ''' <summary>
    ''' Holds one row per check box with six fields. Fields 1 to 4 mean the same as in the option
    ''' table. Field 5 is the bit number within the addressed byte.
    ''' </summary>
    Private g_strDmrConfig_Chk_HadExtCfg(,) As String
#End Region

    ''' <summary>
    ''' These are Win32 message values. WM_MOUSEMOVE is Friend so code outside the module can test
    ''' for it. The two list-box queries, top visible index and item height, are used by
    ''' HoverListItem.
    ''' </summary>
    Friend Const DBCFG_WM_MOUSEMOVE As Integer = &H200
    Private Const DBCFG_LB_GETTOPINDEX As Integer = 398
    Private Const DBCFG_LB_GETITEMHEIGHT As Integer = 417

    ''' <summary>
    ''' The user32 call fills a COMBOBOXINFO block, which includes the window handle of the combo's
    ''' drop-down list.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetComboBoxInfo")>
    Private Function GetComboBoxInfo(ByVal hWnd As IntPtr, ByRef pInfo As ComboBoxInfo) As Boolean
    End Function

    ''' <summary>
    ''' Declares SendMessageW with integer wParam and lParam; callers read the pointer-sized result
    ''' as Int32.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessageW")>
    Private Function SendMessageInt(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' The three arrays are parallel. Index i of OptLabels and OptControls belongs to row i of the
    ''' option table, and CheckBoxes(i) belongs to row i of the check table. The casts elsewhere
    ''' rely on indexes 0 and 4 being NumericUpDown controls and indexes 1, 2, 3 and 5 being
    ''' ComboBoxes.
    ''' </summary>
    Public OptLabels() As Label = Nothing
    Public OptControls() As Control = Nothing
    Public CheckBoxes() As CheckBox = Nothing

#Region "DMR_Config_Flag"
    ''' <summary>
    ''' The ready flag is set only after all three arrays are built. The building flag stays True
    ''' only while they are being filled.
    ''' </summary>
    Private g_blDmrConfig_CtlArrayReady As Boolean = False
    Friend IsActive As Boolean = False
    Private g_blDmrConfig_IniFaceCtlArray As Boolean = False
#End Region

#Region "DMR_Config_Hint_Var"
    ''' <summary>
    ''' The value -1 means the hint label's original position and size have not been saved yet.
    ''' ShowHint saves them on its first non-empty call.
    ''' </summary>
    Private tmpLeft As Integer = -1
    Private tmpTop As Integer = -1
    Private tmpWidth As Integer = -1
    Private tmpHeight As Integer = -1
    ''' <summary>
    ''' Stays Nothing until InstallHoverFilter registers a filter. Once it is non-Nothing, the
    ''' filter is not registered a second time.
    ''' </summary>
    Private g_ComboDropFilter As ComboBoxDropDownFilter = Nothing
#End Region

    ' 251225_124955
    Friend Function InitControlArrays() As Boolean
        ' 检查窗体控件数组是否已初始化
        If g_blDmrConfig_CtlArrayReady = True Then
            Return True
        End If
        ' A nested call made while the arrays are still being built returns False. Callers ignore
        ' the return value and test the ready flag instead, which is still False at that point, so
        ' they exit without touching the arrays.
        If g_blDmrConfig_IniFaceCtlArray = True Then
            Return False
        End If

        g_blDmrConfig_IniFaceCtlArray = True

        OptLabels = {frmDmrConfig.lblDmrConfig_0000, frmDmrConfig.lblDmrConfig_0001,
                     frmDmrConfig.lblDmrConfig_0002, frmDmrConfig.lblDmrConfig_0003,
                     frmDmrConfig.lblDmrConfig_0004, frmDmrConfig.lblDmrConfig_0005}

        OptControls = {frmDmrConfig.nudDmrConfig_0000, frmDmrConfig.cboDmrConfig_0001,
                       frmDmrConfig.cboDmrConfig_0002, frmDmrConfig.cboDmrConfig_0003,
                       frmDmrConfig.nudDmrConfig_0004, frmDmrConfig.cboDmrConfig_0005}

        CheckBoxes = {frmDmrConfig.chkDmrConfig_0000, frmDmrConfig.chkDmrConfig_0001,
                      frmDmrConfig.chkDmrConfig_0002, frmDmrConfig.chkDmrConfig_0003,
                      frmDmrConfig.chkDmrConfig_0004}

        ' The building flag is cleared before the ready flag is set. Any later call then takes the
        ' fast return at the top.
        g_blDmrConfig_IniFaceCtlArray = False
        g_blDmrConfig_CtlArrayReady = True

        Return True
    End Function

#Region "DMR_Config_Control"
    ' 缓冲区数据刷新到窗体 ' 251216_200130
    Public Function RefreshView() As Boolean
        ' Check boxes are filled first, then options, and finally the hint label is hidden. Hiding
        ' it also restores the label's saved position and size.
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        LoadCheckBoxesFromBuffer()

        LoadOptionsFromBuffer()

        ShowHint("")

        Return True
    End Function
#End Region

    ' 复选框配置缓冲区数据更新到控件 ' 251216_133004
    Public Function LoadCheckBoxesFromBuffer() As Boolean
        On Error GoTo Err251216_133008
        InitControlArrays()
        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        Dim iCtlCnt As Integer
        Dim iCtlNr As Integer
        Dim ShowByBit7 As Byte
        Dim iBitNr As Integer

        ' The loop is bounded by whichever is smaller, the table or the five check boxes. With
        ' ItemCnt = 8 it runs 0 to 4; with ItemCnt = 0 the bound is -1 and the loop does not run.
        iCtlCnt = Min(g_iDmrConfig_Chk_HadExtCfg_ItemCnt - 1, CheckBoxes.Length - 1)

        For iCtlNr = 0 To iCtlCnt
            ' The address is the base plus the hex offset in field 4. For example, a base of
            ' &H1000 and field "2A" give Val("&H2A") = 42, so the byte at &H102A is read.
            ShowByBit7 = gbytMcuFlash(g_iDmrConfig_Chk_HadExtCfg_FirAddr _
                                  + CInt(Val("&H" & g_strDmrConfig_Chk_HadExtCfg(iCtlNr, 4))))
            iBitNr = g_strDmrConfig_Chk_HadExtCfg(iCtlNr, 5)
            ' The box is ticked when the byte shares any set bit with arrglBitSet(iBitNr), the
            ' mask for the bit named in field 5. The other bits of the byte do not matter.
            If (ShowByBit7 And arrglBitSet(iBitNr)) <> 0 Then
                CheckBoxes(iCtlNr).Checked = True
            Else
                CheckBoxes(iCtlNr).Checked = False
            End If
        Next

        Return True

        Exit Function
Err251216_133008:
        ShowErr("modDmrConfig->DmrConfig_Chk_BufToCfg  261001_110717")
        Return False
    End Function

    ' 取得第一项配置的数值 ' 251225_164859
    Friend Function ReadFirstOptionValue() As Long
        ' Returns 0 when no option table has been loaded or it has no rows, so the method can be
        ' called before LoadDmrConfig.
        If IsNothing(g_strDmrConfig_Opt_HadExtCfg) Then
            Return 0
        End If
        If g_strDmrConfig_Opt_HadExtCfg.GetLength(0) < 1 Then
            Return 0
        End If

        Dim iCfgNAddr As Integer
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(0, 4)))

        ' The value spans three bytes, so iCfgNAddr + 2 must still be inside the buffer. For a
        ' buffer of &H8000 bytes, the highest accepted start is &H7FFD.
        If iCfgNAddr < 0 OrElse iCfgNAddr + 2 >= gbytMcuFlash.Length Then
            Return 0
        End If

        Return LongFromUnsignedChar(gbytMcuFlash(iCfgNAddr),
                              gbytMcuFlash(iCfgNAddr + 1),
                              gbytMcuFlash(iCfgNAddr + 2))
    End Function

    ' 选项配置缓冲区数据更新到控件 ' 251216_123732
    Public Function LoadOptionsFromBuffer() As Boolean
        On Error GoTo Err251216_123732
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        Dim iCfgNr, iCfgNAddr As Integer
        Dim iDesLow, iDesHig, iDefVal As Integer
        Dim iCfgN As Integer

        ' Option 0 is a NumericUpDown whose value is built from three consecutive bytes by
        ' LongFromUnsignedChar.
        iCfgNr = 0
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlNud As NumericUpDown = OptControls(iCfgNr)
            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            iCfgN = LongFromUnsignedChar(gbytMcuFlash(iCfgNAddr),
                                      gbytMcuFlash(iCfgNAddr + 1),
                                      gbytMcuFlash(iCfgNAddr + 2))
            ' A low bound of 0 skips the lower check, so only the high bound applies. An
            ' out-of-range value is replaced by the default, and the default is also written back
            ' into the three buffer bytes, so showing the view can change the buffer.
            If (iDesLow <> 0 AndAlso iCfgN < iDesLow) Or iCfgN > iDesHig Then
                iCfgN = iDefVal
                UnsignedCharFromLong(iCfgN,
                                     gbytMcuFlash,
                                     iCfgNAddr)
            End If
            ctlNud.Value = iCfgN
        End If

        ' Options 1, 2 and 3 are combos stored as one byte. The item index is the byte minus the
        ' low bound, matching the lists built in LayoutOptionRows. For example, low 1, high 8 and
        ' byte 5 give SelectedIndex 4; byte 9 is above 8 and is replaced by the default first.
        iCfgNr = 1
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            If (iDesLow <> 0 AndAlso gbytMcuFlash(iCfgNAddr) < iDesLow) Or
                gbytMcuFlash(iCfgNAddr) > iDesHig Then
                gbytMcuFlash(iCfgNAddr) = iDefVal
            End If

            ctlCbo.SelectedIndex = gbytMcuFlash(iCfgNAddr) - iDesLow
        End If

        iCfgNr = 2
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            If (iDesLow <> 0 AndAlso gbytMcuFlash(iCfgNAddr) < iDesLow) Or
                gbytMcuFlash(iCfgNAddr) > iDesHig Then
                gbytMcuFlash(iCfgNAddr) = iDefVal
            End If

            ctlCbo.SelectedIndex = gbytMcuFlash(iCfgNAddr) - iDesLow
        End If

        iCfgNr = 3
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            If (iDesLow <> 0 AndAlso gbytMcuFlash(iCfgNAddr) < iDesLow) Or
                gbytMcuFlash(iCfgNAddr) > iDesHig Then
                gbytMcuFlash(iCfgNAddr) = iDefVal
            End If

            ctlCbo.SelectedIndex = gbytMcuFlash(iCfgNAddr) - iDesLow
        End If

        ' Option 4 follows the same three-byte NumericUpDown path as option 0.
        iCfgNr = 4
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlNud As NumericUpDown = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            iCfgN = LongFromUnsignedChar(gbytMcuFlash(iCfgNAddr),
                                      gbytMcuFlash(iCfgNAddr + 1),
                                      gbytMcuFlash(iCfgNAddr + 2))
            If (iDesLow <> 0 AndAlso iCfgN < iDesLow) Or iCfgN > iDesHig Then
                iCfgN = iDefVal
                UnsignedCharFromLong(iCfgN,
                                     gbytMcuFlash,
                                     iCfgNAddr)
            End If
            ctlNud.Value = iCfgN
        End If

        ' Option 5 is a one-byte combo mapped in the same way as options 1 to 3.
        iCfgNr = 5
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
            iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
            If (iDesLow <> 0 AndAlso gbytMcuFlash(iCfgNAddr) < iDesLow) Or
                gbytMcuFlash(iCfgNAddr) > iDesHig Then
                gbytMcuFlash(iCfgNAddr) = iDefVal
            End If

            ctlCbo.SelectedIndex = gbytMcuFlash(iCfgNAddr) - iDesLow
        End If

        Return True
        Exit Function
Err251216_123732:
        ShowErr("modDmrConfig->DmrConfig_Opt_BufToCfg  251216_123732")
        Return False
    End Function

    ' 复选框状态写回缓冲区 ' 251216_110156
    Public Function WriteCheckToBuffer(iIndex As Integer) As Boolean
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        Dim iBufNr As Integer
        Dim ShowByBit7 As Byte
        Dim iBitNr As Integer

        ' This is a read-modify-write of one byte. Only the bit named in field 5 is set or
        ' cleared; the other bits are kept, so several check boxes can share one byte.
        iBufNr = g_iDmrConfig_Chk_HadExtCfg_FirAddr _
             + CInt(Val("&H" & g_strDmrConfig_Chk_HadExtCfg(iIndex, 4)))

        ShowByBit7 = gbytMcuFlash(iBufNr)
        iBitNr = g_strDmrConfig_Chk_HadExtCfg(iIndex, 5)
        If CheckBoxes(iIndex).Checked = True Then
            ShowByBit7 = ShowByBit7 Or arrglBitSet(iBitNr)
        Else
            ShowByBit7 = ShowByBit7 And arrglBitClr(iBitNr)
        End If
        gbytMcuFlash(iBufNr) = ShowByBit7

        Return True
    End Function

    ' 选项控件数据存入缓冲区 ' 251216_133921
    Public Function WriteOptionToBuffer(iIndex As Integer) As Boolean
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        Dim iCfgNr, iCfgNAddr As Integer
        Dim iDesLow, iDesHig, iDefVal As Integer

        ' Each index repeats the matching step of LoadOptionsFromBuffer in reverse. An index
        ' outside 0 to 5 matches no case and writes nothing.
        Select Case iIndex
            Case 0
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlNud As NumericUpDown = OptControls(iCfgNr)
                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
                    iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
                    iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
                    Dim iCol4 As Integer = ctlNud.Value
                    ' The same range rule as in loading applies. An out-of-range entry is replaced
                    ' by the default both in the control and in the three buffer bytes, so the
                    ' view and the buffer agree.
                    If (iDesLow <> 0 AndAlso iCol4 < iDesLow) Or iCol4 > iDesHig Then
                        iCol4 = iDefVal
                        ctlNud.Value = iCol4
                    End If

                    UnsignedCharFromLong(iCol4,
                                         gbytMcuFlash,
                                         iCfgNAddr)
                End If

            Case 1
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlCbo As ComboBox = OptControls(iCfgNr)

                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)

                    ' This reverses the load mapping: byte = SelectedIndex + low bound. With low 1
                    ' and the fourth item selected (index 3), the byte becomes 4.
                    gbytMcuFlash(iCfgNAddr) = ctlCbo.SelectedIndex + iDesLow
                End If

            Case 2
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlCbo As ComboBox = OptControls(iCfgNr)

                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)

                    gbytMcuFlash(iCfgNAddr) = ctlCbo.SelectedIndex + iDesLow
                End If

            Case 3
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlCbo As ComboBox = OptControls(iCfgNr)

                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)

                    gbytMcuFlash(iCfgNAddr) = ctlCbo.SelectedIndex + iDesLow
                End If

            Case 4
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlNud As NumericUpDown = OptControls(iCfgNr)
                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
                    iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)
                    iDefVal = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 8)
                    Dim iCol4 As Integer = ctlNud.Value
                    If (iDesLow <> 0 AndAlso iCol4 < iDesLow) Or iCol4 > iDesHig Then
                        iCol4 = iDefVal
                        ctlNud.Value = iCol4
                    End If

                    UnsignedCharFromLong(iCol4,
                                         gbytMcuFlash,
                                         iCfgNAddr)
                End If

            Case 5
                iCfgNr = iIndex
                iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))

                If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
                    Dim ctlCbo As ComboBox = OptControls(iCfgNr)

                    iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)

                    gbytMcuFlash(iCfgNAddr) = ctlCbo.SelectedIndex + iDesLow
                End If
        End Select

        Return True
    End Function

    ' 从文件中读入UI及数据 ' 251216_104735
    Public Function LoadDmrConfig() As Boolean
        ' The order matters. The tables must be read before layout and view, because both use
        ' them. Layout must run before RefreshView, because LayoutOptionRows fills the combo lists
        ' that SelectedIndex is then set against.
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If
        ' When ModeGate.ExtFuncEnabled is False, nothing is read or laid out and IsActive stays
        ' False.
        If ModeGate.ExtFuncEnabled = False Then
            Return False
        End If

        ' The setup steps are wrapped in a ProgramOptMask_Inc and ProgramOptMask_Dec pair; every
        ' path that reaches the Inc also reaches the Dec.
        ProgramOptMask_Inc()

        LoadOptionSettings("DmrConfig_")
        LoadCheckSettings("DmrConfig_")

        ApplyTitleAndLayout()

        ' 配置缓冲区转入窗体
        RefreshView()

        ' Installs the message filter once the combos exist and are filled, so the drop-down lists
        ' it watches have items.
        InstallHoverFilter()

        RefreshUpdateScope()

        ProgramOptMask_Dec()

        ' The screen's handlers act only from here on, so the loading above reaches no handler.
        IsActive = True

        Return True
    End Function

    Public Function LoadCheckSettings(strPrefixFlag As String) As Boolean ' 251225_153204
        Dim iTmp As Integer
        On Error GoTo Err251225_153208

        Dim iItemIndex, iStrOffset As Integer

        Dim strConfig As String

        ' The key is the prefix followed by "_FirAddr". LoadOptionSettings reads the same key, so
        ' both tables take their base address from one INI value.
        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        ' Only an 8-character hex value is accepted. On a missing key a message is shown and the
        ' previous address stays. A value rejected by TryParseHex is dropped without a message and
        ' also leaves the previous address.
        If strConfig <> "Error" AndAlso Len(strConfig) = 8 Then
            If TryParseHex(strConfig, iTmp, &HFFFFFF) = True Then
                g_iDmrConfig_Chk_HadExtCfg_FirAddr = iTmp
            End If
        Else
            MsgBox("Occour Error: 251225_143850")
        End If

        ' A missing key sets 300 and shows a message. A present but non-numeric value leaves the
        ' previous value in place without any message.
        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_RowY_Fir")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Chk_HadExtCfg_RowY_Fir = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Chk_HadExtCfg_RowY_Fir = 300
            MsgBox("Occour Error: 251225_173711")
        End If
        g_iDmrConfig_Chk_HadExtCfg_RowY_Fir = g_iDmrConfig_Chk_HadExtCfg_RowY_Fir \ g_iDmrConfig_Opt_HadExtCfg_LineCnt

        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_LineCnt")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Chk_HadExtCfg_LineCnt = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Chk_HadExtCfg_LineCnt = 1
            MsgBox("Occour Error: 251225_144001")
        End If

        ' A missing item count becomes 0, which leaves an empty table and hides no check boxes,
        ' because LayoutCheckBoxes does not loop.
        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_ItemCnt")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Chk_HadExtCfg_ItemCnt = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Chk_HadExtCfg_ItemCnt = 0
            MsgBox("Occour Error: 251225_144110")
        End If

        ' With ItemCnt = 0 the first dimension gets upper bound -1, an empty array. The loop below
        ' is skipped, and later loops over the table do not run.
        ReDim g_strDmrConfig_Chk_HadExtCfg(g_iDmrConfig_Chk_HadExtCfg_ItemCnt - 1,
                                     5)

        If g_iDmrConfig_Chk_HadExtCfg_ItemCnt > 0 Then
            For iItemIndex = 0 To g_iDmrConfig_Chk_HadExtCfg_ItemCnt - 1
                ' Keys are numbered with four digits. With the prefix "DmrConfig_", item 7 is read
                ' from "DmrConfig__Chk_0007", with two underscores.
                strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Chk_" & iItemIndex.ToString("0000"))
                ' A missing or short record shows a message and leaves that row's fields unset.
                ' The other rows are still read.
                If strConfig = "Error" Or Len(strConfig) < DMRCONFIG_CHK_EXT_CFG_STR_LEN Then
                    MsgBox("Occour Error: 251225_145417")
                Else

                    strConfig = Mid(strConfig, 1, DMRCONFIG_CHK_EXT_CFG_STR_LEN)

                    ' Field k covers characters 12k+1 to 12k+12 and is trimmed. For example, field
                    ' 4, the offset, is characters 49 to 60.
                    For iStrOffset = 0 To 5
                        g_strDmrConfig_Chk_HadExtCfg(iItemIndex,
                                               iStrOffset) =
            Trim(Mid(strConfig,
                     1 + iStrOffset * 12,
                     12))
                    Next
                End If
            Next
        End If
        Return True

        Exit Function
Err251225_153208:
        ShowErr("modDmrConfig->DmrConfig_Chk_Get_ExtCfg  261001_110722")
        Return False
    End Function

    Public Function LoadOptionSettings(strPrefixFlag As String) As Boolean ' 251225_134250
        Dim iTmp As Integer
        On Error GoTo Err251225_134256
        Dim iItemIndex, iStrOffset As Integer

        Dim strConfig As String

        ' Uses the same rules as the check table: exactly eight characters, accepted by
        ' TryParseHex, otherwise the previous base stays.
        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        If strConfig <> "Error" AndAlso Len(strConfig) = 8 Then
            If TryParseHex(strConfig, iTmp, &HFFFFFF) = True Then
                g_iDmrConfig_Opt_HadExtCfg_FirAddr = iTmp
            End If
        Else
            MsgBox("Occour Error: 251227_100820")
        End If

        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_RowY_Fir")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Opt_HadExtCfg_RowY_Fir = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Opt_HadExtCfg_RowY_Fir = 300
            MsgBox("Occour Error: 251227_100821")
        End If

        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_LineCnt")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Opt_HadExtCfg_LineCnt = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Opt_HadExtCfg_LineCnt = 1
            MsgBox("Occour Error: 251227_100823")
        End If

        strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_ItemCnt")
        If strConfig <> "Error" Then
            If IsNumeric(strConfig) = True Then
                g_iDmrConfig_Opt_HadExtCfg_ItemCnt = CInt(strConfig)
            End If
        Else
            g_iDmrConfig_Opt_HadExtCfg_ItemCnt = 0
            MsgBox("Occour Error: 251227_100825")
        End If

        ' There are nine fields per option (0-8). LoadOptionsFromBuffer and LayoutOptionRows
        ' address rows 0-5 directly and expect at least six rows; with fewer, each reports an
        ' error at the first missing row and returns False.
        ReDim g_strDmrConfig_Opt_HadExtCfg(g_iDmrConfig_Opt_HadExtCfg_ItemCnt - 1,
                                     8)

        ' Option records are read under "_Opt_" keys with the same four-digit numbering and the
        ' same rule for short records as check records.
        If g_iDmrConfig_Opt_HadExtCfg_ItemCnt > 0 Then
            For iItemIndex = 0 To g_iDmrConfig_Opt_HadExtCfg_ItemCnt - 1
                strConfig = ReadIni("DMR_ExtSet", strPrefixFlag & "_Opt_" & iItemIndex.ToString("0000"))
                If strConfig = "Error" Or Len(strConfig) < DMRCONFIG_OPT_EXT_CFG_STR_LEN Then
                    MsgBox("Occour Error: 251227_100827")
                Else

                    strConfig = Mid(strConfig, 1, DMRCONFIG_OPT_EXT_CFG_STR_LEN)

                    ' Nine fields are read here. The last one, the default value, is characters 97
                    ' to 108.
                    For iStrOffset = 0 To 8
                        g_strDmrConfig_Opt_HadExtCfg(iItemIndex,
                                               iStrOffset) =
                Trim(Mid(strConfig,
                         1 + iStrOffset * 12,
                         12))
                    Next
                End If
            Next
        End If

        Return True
        Exit Function
Err251225_134256:
        ShowErr("modDmrConfig->DmrConfig_MultiOpt_Get_ExtCfg  261001_110723")
        Return False
    End Function

    ' 更新窗体数据 ' 251216_104546
    Public Function RefreshUpdateScope() As Boolean
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        ProgramOptMask_Inc()

        ProgramOptMask_Dec()

        Return True
    End Function

    ' 设置窗体标题及排列控件 ' 251228_163953
    Public Function ApplyTitleAndLayout() As Boolean
        InitControlArrays()

        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        ' The form title comes from the mstrSoftFace lookup. Check boxes are laid out first, then
        ' option rows; the two layouts share no state.
        frmDmrConfig.Text = mstrSoftFace(3125)

        LayoutCheckBoxes()
        LayoutOptionRows()

        Return True
    End Function

    Public Function LayoutCheckBoxes() As Boolean ' 251225_125558
        On Error GoTo Err251225_125601
        Dim iItemIndex As Integer

        Dim iCnt As Integer

        Dim li, lj As Integer

        iCnt = 0
        li = 0
        lj = 0
        ' Only visible rows take a grid slot, filling LineCnt columns before moving down one row.
        ' With LineCnt 2 and visible rows 0, 1 and 2, the x positions are 255, 665 and 255, and
        ' the y positions are RowY, RowY and RowY + 36.
        For iItemIndex = 0 To g_iDmrConfig_Chk_HadExtCfg_ItemCnt - 1
            If g_strDmrConfig_Chk_HadExtCfg(iItemIndex, 1) = "1" Then
                CheckBoxes(iItemIndex).Location =
                    New Point(DMRCONFIG_CHK_EXT_CFG_X_FIR + lj * DMRCONFIG_CHK_EXT_CFG_X_SPACE,
                              g_iDmrConfig_Chk_HadExtCfg_RowY_Fir + li * DMRCONFIG_CHK_EXT_CFG_Y_SPACE
                              )
                CheckBoxes(iItemIndex).Visible = True
                ' Field 2 is converted to an index for mstrSoftFace. Field 3, the hint, is looked
                ' up later in ShowCheckHint.
                CheckBoxes(iItemIndex).Text = mstrSoftFace(g_strDmrConfig_Chk_HadExtCfg(iItemIndex, 2))
                ' The Tag carries the row index as text, so code that has only the check box can
                ' find its table row.
                CheckBoxes(iItemIndex).Tag = CStr(iItemIndex)
                lj += 1
                iCnt += 1
                If lj >= g_iDmrConfig_Chk_HadExtCfg_LineCnt Then
                    lj = 0
                    li += 1
                End If
            Else
                ' A hidden check box does not advance lj or li, so visible items close up without
                ' gaps.
                CheckBoxes(iItemIndex).Visible = False
            End If
        Next

        Return True
        Exit Function
Err251225_125601:
        ShowErr("modDmrConfig->DmrConfig_Chk_ShowFace  261001_110726")
        Return False
    End Function

    Public Function LayoutOptionRows() As Boolean ' 251225_091423
        On Error GoTo Err251225_091430
        Dim iItemIndex As Integer

        Dim iCnt As Integer

        Dim li, lj As Integer
        Dim iCfgNr, iCfgNAddr As Integer
        Dim iDesLow, iDesHig As Integer

        iCnt = 0
        li = 0
        lj = 0
        For iItemIndex = 0 To g_iDmrConfig_Opt_HadExtCfg_ItemCnt - 1
            If g_strDmrConfig_Opt_HadExtCfg(iItemIndex, 1) = "1" Then
                ' Labels use the same grid with column x = 36 + lj × 410. The label's right edge
                ' is aligned using the control's Left as it stands before the control is moved.
                ' The control is then placed 220 pixels right of the label's column and 3 pixels
                ' higher.
                OptLabels(iItemIndex).Location =
                    New Point(DMRCONFIG_OPT_EXT_CFG_X_FIR + lj * DMRCONFIG_OPT_EXT_CFG_X_SPACE,
                              g_iDmrConfig_Opt_HadExtCfg_RowY_Fir + li * DMRCONFIG_OPT_EXT_CFG_Y_SPACE
                              )
                OptLabels(iItemIndex).Visible = True
                OptLabels(iItemIndex).Text = mstrSoftFace(g_strDmrConfig_Opt_HadExtCfg(iItemIndex, 2))
                '
                ' 将Label靠右排列到控件 251216_123006
                '
                TextBoxRightShow_by_TextBox(OptControls(iItemIndex).Left - 3,
                                            OptLabels(iItemIndex))

                ' 251225_110829 增加Label的自动排列
                OptControls(iItemIndex).Location =
                    New Point(DMRCONFIG_OPT_EXT_CFG_X_FIR + lj * DMRCONFIG_OPT_EXT_CFG_X_SPACE + DMRCONFIG_OPT_LABEL_X_SPACE,
                          g_iDmrConfig_Opt_HadExtCfg_RowY_Fir + li * DMRCONFIG_OPT_EXT_CFG_Y_SPACE - 3
                          )
                OptControls(iItemIndex).Visible = True
                OptLabels(iItemIndex).Tag = CStr(iItemIndex)
                lj += 1
                iCnt += 1
                If lj >= g_iDmrConfig_Opt_HadExtCfg_LineCnt Then
                    lj = 0
                    li += 1
                End If
            Else
                OptLabels(iItemIndex).Visible = False
                OptControls(iItemIndex).Visible = False
            End If
        Next

        ' Each combo gets high - low + 1 entries, from the low value up to the high value. With
        ' low 1 and high 8, that gives eight items, "1 …" to "8 …", so item index = value - low.
        iCfgNr = 1
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))
        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)

            ctlCbo.Items.Clear()
            Dim i As Integer
            For i = iDesLow To iDesHig
                ctlCbo.Items.Add(CStr(i) & " " & mstrSoftFace(404))
            Next

        End If

        iCfgNr = 2
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))
        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)

            ctlCbo.Items.Clear()
            Dim i As Integer
            For i = iDesLow To iDesHig
                ctlCbo.Items.Add(CStr(i) & " " & mstrSoftFace(404))
            Next

        End If

        iCfgNr = 3
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))
        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)

            ctlCbo.Items.Clear()
            Dim i As Integer
            For i = iDesLow To iDesHig
                ctlCbo.Items.Add(CStr(i) & " " & mstrSoftFace(404))
            Next

        End If

        ' Option 5 fills its list in the same way, but appends a different lookup text to each
        ' number.
        iCfgNr = 5
        iCfgNAddr = g_iDmrConfig_Opt_HadExtCfg_FirAddr _
                + CInt(Val("&H" & g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 4)))
        If g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 5) = "" Then
            Dim ctlCbo As ComboBox = OptControls(iCfgNr)

            iDesLow = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 6)
            iDesHig = g_strDmrConfig_Opt_HadExtCfg(iCfgNr, 7)

            ctlCbo.Items.Clear()
            Dim i As Integer
            For i = iDesLow To iDesHig
                ctlCbo.Items.Add(CStr(i) & " " & mstrSoftFace(3145))
            Next

        End If

        Return True
        Exit Function
Err251225_091430:
        ShowErr("modDmrConfig->DmrConfig_MultiOpt_ShowFace  261001_110727")
        Return False
    End Function

#Region "DMR_Config_Function"
    ''' <summary>
    ''' All four queries return True, so this screen never blocks closing, applying, leaving or
    ''' exiting.
    ''' </summary>
    Public Function CanClose() As Boolean
        Return True
    End Function
    Public Function CanApply() As Boolean
        Return True
    End Function
    Public Function CanLeave() As Boolean
        Return True
    End Function
    Public Function CanExit() As Boolean
        Return True
    End Function
#End Region

#Region "DMR_Config_Hint_Function"
    Friend Function ShowHint(strText As String, Optional iLeft As Integer = -1) As Boolean ' 251225_125626
        On Error GoTo Err251225_125630

        InitControlArrays()
        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        ' Empty text hides the hint. The label's position and size go back to what they were
        ' before the first hint only if they were saved.
        If strText = "" Then
            frmDmrConfig.lblDmrConfig_1000.Text = ""
            frmDmrConfig.lblDmrConfig_1000.Visible = False

            If tmpLeft >= 0 Then
                frmDmrConfig.lblDmrConfig_1000.Left = tmpLeft
                frmDmrConfig.lblDmrConfig_1000.Top = tmpTop
                frmDmrConfig.lblDmrConfig_1000.Width = tmpWidth
                frmDmrConfig.lblDmrConfig_1000.Height = tmpHeight
            End If
            Return True
        End If
        ' The label's original position and size are saved only on the first hint. Later hints
        ' resize the label, and the empty-text path above restores these saved values.
        If tmpLeft < 0 Then
            tmpLeft = frmDmrConfig.lblDmrConfig_1000.Left
            tmpTop = frmDmrConfig.lblDmrConfig_1000.Top
            tmpWidth = frmDmrConfig.lblDmrConfig_1000.Width
            tmpHeight = frmDmrConfig.lblDmrConfig_1000.Height
        End If

        Dim targetX As Integer
        ' Without an explicit x, the hint lines up with the first check box.
        If iLeft < 0 Then
            targetX = CheckBoxes(0).Left
        Else
            targetX = iLeft
        End If

        '  251212_203834 增加左侧调整，不能超出窗口
        targetX = Max(8,
                      Min(targetX,
                          frmDmrConfig.ClientSize.Width - 8 - 200))

        If targetX < 8 Then
            targetX = 8
        End If

        ' 设置控件个性化
        frmDmrConfig.lblDmrConfig_1000.AutoSize = False
        frmDmrConfig.lblDmrConfig_1000.TextAlign = ContentAlignment.MiddleLeft

        ' targetX has been held between 8 and ClientSize.Width - 208, and the label extends to 8
        ' pixels from the right edge. With a client width of 900 and a requested x of 750: x = 692
        ' and width = 900 - 8 - 692 = 200.
        frmDmrConfig.lblDmrConfig_1000.Left = targetX
        frmDmrConfig.lblDmrConfig_1000.Width = Max(16, frmDmrConfig.ClientSize.Width - 8 - targetX)
        frmDmrConfig.lblDmrConfig_1000.Text = strText
        frmDmrConfig.lblDmrConfig_1000.Visible = True
        Return True

        Exit Function
Err251225_125630:
        ShowErr("modDmrConfig->DmrConfig_HintText  261001_091001")
        Return False
    End Function

    Friend Function ComputeLeftOffset(ctl As Control) As Integer
        ' Adds up the Left values of the control and each parent until it reaches the form or runs
        ' out of parents. This gives an x position in the form's client area. For example, a
        ' control at Left 20 inside a panel at Left 100 gives 120.
        Dim target As Control = ctl
        Dim x As Integer = 0

        While target IsNot Nothing AndAlso target IsNot My.Forms.m_frmDmrConfig
            x += target.Left
            target = target.Parent
        End While

        Return x
    End Function

    Friend Function ShowCheckHint(iIndex As Integer,
                                  Optional iHoverLeft As Integer = -1) As Boolean ' 251228_093116
        On Error GoTo Err251228_093123
        ' An index outside the loaded check table does nothing and returns True.
        If iIndex < 0 OrElse iIndex > g_strDmrConfig_Chk_HadExtCfg.GetLength(0) - 1 Then
            Return True
        End If

        Dim iHindID As Integer
        ' Field 3 is parsed with Val, so a non-numeric field gives index 0.
        iHindID = CInt(Val(g_strDmrConfig_Chk_HadExtCfg(iIndex, 3)))

        ' A hover x supplied by the caller takes priority; otherwise the hint lines up with the
        ' check box's position on the form.
        If iHoverLeft >= 0 Then
            ShowHint(mstrSoftFace(iHindID), iHoverLeft)
        Else
            ShowHint(mstrSoftFace(iHindID), ComputeLeftOffset(CheckBoxes(iIndex)))
        End If

        Return True
        Exit Function
Err251228_093123:
        ShowErr("modDmrConfig->DmrConfig_HintByChk  261001_091002")
        Return False
    End Function

    Friend Function ShowOptionHint(iIndex As Integer,
                                   Optional iHoverLeft As Integer = -1) As Boolean ' 251228_093557
        On Error GoTo Err251228_093601
        If iIndex < 0 OrElse iIndex > g_strDmrConfig_Opt_HadExtCfg.GetLength(0) - 1 Then
            Return True
        End If

        Dim iHindID As Integer
        iHindID = CInt(Val(g_strDmrConfig_Opt_HadExtCfg(iIndex, 3)))

        If iHoverLeft >= 0 Then
            ShowHint(mstrSoftFace(iHindID), iHoverLeft)
        Else
            ' The hint for an option lines up with the option's control, not with its label.
            ShowHint(mstrSoftFace(iHindID), ComputeLeftOffset(OptControls(iIndex)))
        End If

        Return True
        Exit Function
Err251228_093601:
        ShowErr("modDmrConfig->DmrConfig_HintByOpt  261001_091003")
        Return False
    End Function

    Friend Function ShowOptionItemHint(iOptIndex As Integer, iItemIndex As Integer) As Boolean ' 251228_101251
        On Error GoTo Err251228_101255
        Dim cbo As ComboBox
        Dim sTxt As String
        ' Returns True and does nothing unless the index names a ComboBox and the item index lies
        ' inside its list. This covers indexes computed by HoverListItem that fall past the last
        ' item.
        If iOptIndex < 0 OrElse iOptIndex > OptControls.Length - 1 Then
            Return True
        End If
        If Not TypeOf OptControls(iOptIndex) Is ComboBox Then
            Return True
        End If
        cbo = CType(OptControls(iOptIndex), ComboBox)

        If iItemIndex < 0 OrElse iItemIndex > cbo.Items.Count - 1 Then
            Return True
        End If

        Dim iHindID As Integer
        iHindID = CInt(Val(g_strDmrConfig_Opt_HadExtCfg(iOptIndex, 3)))
        ' The hint text is the option's hint followed by ": " and the hovered item's text, for
        ' example "hint: 3 …".
        sTxt = mstrSoftFace(iHindID) & ": " & CStr(cbo.Items(iItemIndex))
        ShowHint(sTxt, ComputeLeftOffset(OptControls(iOptIndex)))

        Return True
        Exit Function
Err251228_101255:
        ShowErr("modDmrConfig->DmrConfig_HintByItem  261001_091004")
        Return False
    End Function

    Friend Function InstallHoverFilter() As Boolean ' 261002_094255
        InitControlArrays()
        If g_blDmrConfig_CtlArrayReady = False Then
            Return True
        End If

        ' Registers the filter only once, even if LoadDmrConfig runs again.
        ' Application.AddMessageFilter lets the filter see this thread's messages before they are
        ' dispatched.
        If g_ComboDropFilter IsNot Nothing Then
            Return True
        End If

        g_ComboDropFilter = New ComboBoxDropDownFilter()
        Application.AddMessageFilter(g_ComboDropFilter)

        Return True
    End Function

    Friend Function GetComboDropListHandle(cbo As ComboBox) As IntPtr ' 261002_094258
        Dim info As New ComboBoxInfo()
        ' GetComboBoxInfo requires cbSize to be set to the marshalled size of the structure first.
        ' If the call fails, Zero is returned in place of a list handle.
        info.CbSize = Marshal.SizeOf(info)
        If Not GetComboBoxInfo(cbo.Handle, info) Then
            Return IntPtr.Zero
        End If
        Return info.ListHandle
    End Function

    Friend Function HoverListItem(hWndList As IntPtr, iMouseY As Integer, iOptIndex As Integer) As Boolean ' 261002_094731
        ' Turns a mouse y position inside the drop-down list into an item index. Zero or a
        ' negative item height returns early, which avoids dividing by zero.
        Dim iTop As Integer = SendMessageInt(hWndList, DBCFG_LB_GETTOPINDEX, 0, 0).ToInt32()
        Dim iItemH As Integer = SendMessageInt(hWndList, DBCFG_LB_GETITEMHEIGHT, 0, 0).ToInt32()
        If iItemH <= 0 Then
            Return True
        End If

        Dim iIndex As Integer
        ' The formula is index = top + (y - 1) \ itemHeight. With top index 3, height 16 and y 40,
        ' it gives 3 + 39 \ 16 = 5.
        iIndex = iTop + (iMouseY - 1) \ iItemH
        ShowOptionItemHint(iOptIndex, iIndex)
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Mirrors the Win32 RECT layout of four Int32 values. VB structures are laid out sequentially
    ''' by default, so the field order must stay as it is.
    ''' </summary>
    Private Structure Rect
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    ''' <summary>
    ''' Mirrors COMBOBOXINFO in order: size, item and button rectangles, button state, then the
    ''' combo, edit and list handles. GetComboBoxInfo fills it by position, so reordering the fields
    ''' breaks ListHandle.
    ''' </summary>
    Private Structure ComboBoxInfo
        Public CbSize As Integer
        Public ItemRect As Rect
        Public ButtonRect As Rect
        Public ButtonState As Integer
        Public ComboHandle As IntPtr
        Public EditHandle As IntPtr
        Public ListHandle As IntPtr
    End Structure

End Module
