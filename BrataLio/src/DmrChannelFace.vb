Option Compare Text

Imports System.Runtime.InteropServices

Module DmrChannelFace


#Region "Param Var Body"
    'Param Type
    Public Const DMRCHF_TYP_TEXT As Integer = 0
    ''' <summary>
    ''' Numeric rows: a byte read with its top bit masked off, where 255 means unset and shows
    ''' empty. Code 15 is the exception and holds a little-endian 16-bit value. _paramMax holds the
    ''' inclusive upper limit.
    ''' </summary>
    Public Const DMRCHF_TYP_NUM As Integer = 1
    ''' <summary>
    ''' Whole-byte choice rows. GetParamValue and SetParamValue map each code separately, and
    ''' _paramEnums only supplies the drop-down list.
    ''' </summary>
    Public Const DMRCHF_TYP_ENUM As Integer = 2
    ''' <summary>
    ''' Reference rows: _paramMax holds one of the DMRCHF_REF_* indexes into the _ref* tables, not a
    ''' limit. The byte stores a 1-based record number, where 0 or 255 means none.
    ''' </summary>
    Public Const DMRCHF_TYP_REF As Integer = 3
    ''' <summary>
    ''' Single-bit rows: _paramMax holds the bit number, 0 to 7, inside the byte at _paramOffsets.
    ''' </summary>
    Public Const DMRCHF_TYP_BIT As Integer = 4
    ''' <summary>
    ''' Bit-field choice rows: _paramMax holds a mask, and the masked field shifted down to the
    ''' mask's lowest set bit indexes the '|' list in _paramEnums. Offset 13 paired with the value 5
    ''' or 4 is special-cased instead of being used as a mask.
    ''' </summary>
    Public Const DMRCHF_TYP_ENUMBIT As Integer = 5
    ''' <summary>
    ''' Two-byte tone stored at offset and offset+1, converted by modChannel.QtDqtIicToChar and
    ''' QtDqtCharToIic.
    ''' </summary>
    Public Const DMRCHF_TYP_TONE As Integer = 6
    ''' <summary>
    ''' Always stored at bytes 33 and 34 of the record as a scaled 16-bit value, and shown as a
    ''' number from 360 to 3600.
    ''' </summary>
    Public Const DMRCHF_TYP_SCPFRE As Integer = 7
    ''' <summary>
    ''' Eight hex digits stored encoded in five bytes starting at the row offset, with a related
    ''' flag bit twelve bytes further on.
    ''' </summary>
    Public Const DMRCHF_TYP_MEASCODE As Integer = 8 '测试码
    ''' <summary>
    ''' Four printable characters, encoded by RwCodeEnc into five bytes that follow a marker byte at
    ''' offset 40.
    ''' </summary>
    Public Const DMRCHF_TYP_SPECODE As Integer = 9 '特殊码

    'Constants
    Public Const DMRCHF_COLCHK_CNT As Integer = 4
    ''' <summary>
    ''' AdjustLayout sizes the channel list for at least this many rows, even when fewer channels
    ''' are shown.
    ''' </summary>
    Public Const DMRCHF_DGV0_MIN_ROW_CNT As Integer = 16
    ''' <summary>
    ''' Lower bound for the channel list width in AdjustLayout, still capped by the space left on
    ''' the form.
    ''' </summary>
    Public Const DMRCHF_DGV0_W_BASE As Integer = 470
    ''' <summary>
    ''' Lower bound for the parameter grid width. ShowHint also keeps the hint label's left edge at
    ''' least this far from the right edge.
    ''' </summary>
    Public Const DMRCHF_DGV1_W_MIN As Integer = 200
    ''' <summary>
    ''' Fixed left edge of the parameter grid. GetColumnLeft also returns it when no grid is given.
    ''' </summary>
    Public Const DMRCHF_FACE_LEFT As Integer = 36
    ''' <summary>
    ''' Share of the parameter grid's spare width that AdjustLayout gives to the value column.
    ''' </summary>
    Public Const DMRCHF_VAL_W_RATIO As Single = 0.7F
    'Selection
    Private _headerBackColor As Color
    Private _headerForeColor As Color
    Private ReadOnly _highlightBackColor As Color = Color.Yellow
    Private ReadOnly _highlightForeColor As Color = Color.Red
    ''' <summary>
    ''' Key of the highlighted header as 'grid|column', where grid '1' is the parameter grid and any
    ''' other value the channel list. It is empty when no header is highlighted.
    ''' </summary>
    Private _highlightKey As String = ""
    'Workspace
    Public Const DMRCHF_VAL_W_DEF As Integer = 200 '默认宽度
    ''' <summary>
    ''' Preferred width of the list's name column. AdjustLayout also subtracts it when it works out
    ''' the parameter value column width.
    ''' </summary>
    Public Const DMRCHF_NAME_W_BASE As Integer = 150 '默认宽度
    ''' <summary>
    ''' NUM rows whose maximum is at most this get a 0..max drop-down; rows with larger ranges are
    ''' typed into the text box.
    ''' </summary>
    Private Const DMRCHF_NUM_COMBO_MAX As Integer = 16
    ''' <summary>
    ''' Indexes into the three _ref* tables below; REF rows store one of these in _paramMax.
    ''' </summary>
    Public Const DMRCHF_REF_CONTACT As Integer = 0
    Public Const DMRCHF_REF_RXGRP As Integer = 1
    Public Const DMRCHF_REF_SCAN As Integer = 2
    Public Const DMRCHF_REF_ENC As Integer = 3
    Public Const DMRCHF_REF_RADIOID As Integer = 4
    Public Const DMRCHF_REF_EMG As Integer = 5
    Public Const DMRCHF_REF_MSG As Integer = 6
    ''' <summary>
    ''' Capacity of the _param* arrays and of _gridRowMap. Each layout defines 32 rows: four shared
    ''' rows plus 28 digital or 28 analog ones.
    ''' </summary>
    Private Const DMRCHF_ROW_MAX As Integer = 40 '参数行最大数量
    ''' <summary>
    ''' For each reference list these give, in order, the start address in gbytMcuFlash, the record
    ''' size in bytes and the number of records. GetRefName finds record n (1-based) at base +
    ''' (n-1)*size.
    ''' </summary>
    Private _refBaseAddr() As Integer = {5758976, 5726208, 5718016, 5738496, 5730304, 5734400, 5746688}
    Private _refRecordSize() As Integer = {32, 128, 128, 64, 20, 48, 128}
    Private _refMaxCount() As Integer = {1024, 32, 64, 128, 200, 16, 96}
    ''' <summary>
    ''' Number of filled slots in the _param* arrays for the layout currently built.
    ''' BuildParamDefinitions sets it.
    ''' </summary>
    Public RowCount As Integer = 0
    ''' <summary>
    ''' Parallel arrays indexed by parameter row: stable code (0–3 shared, 4–31 digital, 100–127
    ''' analog), display name, type, byte offset in the record, a type-dependent
    ''' max/bit/mask/reference value, and '|' separated choices.
    ''' </summary>
    Private _paramCodes() As Integer
    Private _paramNames() As String
    Private _paramTypes() As Integer
    Private _paramOffsets() As Integer
    Private _paramMax() As Integer
    Private _paramEnums() As String
    ''' <summary>
    ''' Most readers and writers take the record from this field rather than from a parameter. That
    ''' is why GetValueForChannel and BeginEditParam reassign it.
    ''' </summary>
    Public CurrentChannel As Integer = 0 '当前通道号
    ''' <summary>
    ''' ResolveSlot passes this to DmrChannelModule.ObjectAddress, so every byte read and write
    ''' follows the current mode.
    ''' </summary>
    Public ObjectMode As Integer = DmrChannelModule.DMROBJ_CH '0 Channel 1 Vfo
    ''' <summary>
    ''' Numbers remembered per mode. ChangeObjectMode saves CurrentChannel into one and restores
    ''' from the other, and the cross-copy functions use them to reach the mode that is not shown.
    ''' </summary>
    Public LastChannel As Integer = 0
    Public LastVfoChannel As Integer = 0
    ''' <summary>
    ''' Parameter row (not grid row) being edited, or -1. For a name edit started from the list
    ''' (_editKind 1) it holds that list row instead.
    ''' </summary>
    Public _editRow As Integer = -1 '参数改变行
    ''' <summary>
    ''' Set once BuildParamDefinitions has run. RefreshChannelList, RefreshParamGrid and
    ''' OnFormActivated do nothing before that.
    ''' </summary>
    Private _isFaceBuilt As Boolean = False
    ''' <summary>
    ''' 0 when the digital parameter layout is built, 1 for the analog layout, and -1 to make the
    ''' next BuildParamDefinitions call rebuild.
    ''' </summary>
    Private _currentLayout As Integer = -1
    ''' <summary>
    ''' Raised while this module changes the form's size or window state. AdjustLayout does not
    ''' resize the form while it is set, which stops re-entrant resizing.
    ''' </summary>
    Public IsAdjusting As Boolean = False
    ''' <summary>
    ''' True while BeginEdit or BeginEditChannelName is setting up an editor. CommitEdit returns
    ''' early during that time, so focus changes during setup do not commit anything.
    ''' </summary>
    Private _isBeginningEdit As Boolean = False
    ''' <summary>
    ''' True while an overlay editor is open. OnParamScroll closes the editor, OnParamMouseClick
    ''' commits it, and IsCursorInsideFace reports false.
    ''' </summary>
    Private _isEditing As Boolean = False
    ''' <summary>
    ''' Raised around scrolls that this module makes itself, so OnParamScroll does not treat them as
    ''' user scrolling and close the editor.
    ''' </summary>
    Private _isScrolling As Boolean = False
    ''' <summary>
    ''' 0 for a parameter edit that CommitEdit sends through SetParamValue; 1 for a channel name
    ''' edit from the list.
    ''' </summary>
    Private _editKind As Integer = 0
    ''' <summary>
    ''' Grid, row, column and channel of the last click, kept by IsRepeatClick to detect a second
    ''' click on the same row. ResetClickState clears them whenever rows are rebuilt.
    ''' </summary>
    Private _clickGrid As DataGridView = Nothing
    Private _clickRow As Integer = -1
    Private _clickCol As Integer = -1
    Private _clickChannel As Integer = 0
    ''' <summary>
    ''' While true, AdjustLayout leaves the form height alone. InitializeFace clears it.
    ''' </summary>
    Public SuppressResize As Boolean = False
    Public IsRefreshPending As Boolean = False
    ''' <summary>
    ''' Channel numbers in the same order as the items of cboDmrChannel_3000, so a combo index maps
    ''' directly to a channel number. Nothing while the combo is empty.
    ''' </summary>
    Private _comboChannels() As Integer = Nothing
    ''' <summary>
    ''' Raised while this module changes combo items or selection, so OnChannelComboChanged ignores
    ''' those programmatic changes.
    ''' </summary>
    Public _suppressComboEvents As Boolean = False
    Public _isFillingZones As Boolean = False
    Public HasPendingChanges As Boolean = False
    ''' <summary>
    ''' One flag per parameter code 0..124, saying whether that parameter is shown as an extra
    ''' column in the channel list. Stored in the INI under DmrCh_Chk_nnnn. Codes above 124 have no
    ''' flag.
    ''' </summary>
    Private _rowChecks(124) As Boolean
    ''' <summary>
    ''' Maps a parameter grid row to its index in the _param* arrays. BuildParamRows fills it
    ''' one-to-one, and callers go through GetParamIndex and FindGridRow.
    ''' </summary>
    Private _gridRowMap(DMRCHF_ROW_MAX - 1) As Integer
    Private _gridRowCount As Integer = 0
    ''' <summary>
    ''' For list columns 4 and up, the parameter row shown in that column. _listColumnCount is one
    ''' past the last used column, so 4 means only the fixed columns exist.
    ''' </summary>
    Private _listColumnRows(63) As Integer
    Private _listColumnCount As Integer = 4
    ''' <summary>
    ''' Visibility of the four fixed list columns (name, type, RX, TX), indexed by list column
    ''' rather than by parameter code; MapColumnIndex converts between the two.
    ''' </summary>
    Private _columnVisible(DMRCHF_COLCHK_CNT - 1) As Boolean
    ''' <summary>
    ''' Text and left position of the hint currently shown. ShowHint skips redrawing when both match
    ''' and the label is visible; -999 marks no position.
    ''' </summary>
    Private _hintText As String = ""
    Private _hintLeft As Integer = -999
    Private _hintShown As Boolean = False
    ''' <summary>
    ''' Application-wide message filters. EnsureHoverFilter and EnsureClickFilter each create their
    ''' filter at most once.
    ''' </summary>
    Private _hoverFilter As DroppedComboHoverFilter
    Private _clickFilter As MouseWheelMessageFilter = Nothing
    ''' <summary>
    ''' One 128-byte record copied by CopyCurrentChannel and written by the paste functions.
    ''' _clipboardEmpty stays true until the first successful copy.
    ''' </summary>
    Private _clipboard(127) As Byte
    Private _clipboardEmpty As Boolean = True
    ''' <summary>
    ''' Stored call type byte for each choice in mstrSoftFace(3459): choice index i stores
    ''' _callTypeCodes(i). No choice stores the value 3.
    ''' </summary>
    Private ReadOnly _callTypeCodes() As Integer = {0, 1, 2, 4, 5}
    ''' <summary>
    ''' Scratch values shared by GetParamValue and SetParamValue.
    ''' </summary>
    Private _frequencyValue As Long
    Private _byteValue As Integer
    ''' <summary>
    ''' Most entry points return early while this is false.
    ''' </summary>
    Public IsFaceEnabled As Boolean = False
    ''' <summary>
    ''' Selected entry of the zone combo: 0 shows all channels, and n shows the members of zone n,
    ''' which is DmrZoneList zone n-1.
    ''' </summary>
    Public ZoneIndex As Integer = 0

    ''' <summary>
    ''' Win32 message ids, made Friend so the message filter classes can compare against them.
    ''' </summary>
    Friend Const DMRC_WM_MOUSEMOVE As Integer = &H200
    Friend Const DMRC_WM_MOUSEWHEEL As Integer = &H20A
    ''' <summary>
    ''' List box messages sent to a dropped combo's list window; HoverDropItem uses them to turn a
    ''' mouse Y into an item index.
    ''' </summary>
    Private Const DMRC_LB_GETITEMHEIGHT As Integer = &H1A1
    Private Const DMRC_LB_GETTOPINDEX As Integer = &H18E

    ''' <summary>
    ''' The handle parameter is declared as Integer, so HoverDropItem converts its IntPtr with
    ''' ToInt32 before the call.
    ''' </summary>
    Private Declare Function DMRCSendMsg Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Used by GetComboListHandle to reach the native list window of a combo box.
    ''' </summary>
    Private Declare Function DMRCGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As ComboBoxInfo) As Boolean
    ''' <summary>
    ''' Used by GetControlUnderCursor to find the native window under the mouse.
    ''' </summary>
    Private Declare Function DMRCWindowFromPoint Lib "user32" Alias "WindowFromPoint" (ByVal pt As NativePoint) As IntPtr

#End Region 'Param Var Body


#Region "ModuleBody"

    ''' <summary>
    ''' Builds the whole face in this order: configuration, parameter table and grids, static texts,
    ''' zone data, channel list, parameter values, window size, column visibility.
    ''' ProgramOptMask_Inc and ProgramOptMask_Dec bracket the work, and every exit after the Inc,
    ''' including the error handler, calls Dec exactly once to balance it.
    ''' </summary>
    Friend Function InitializeFace() As Boolean
        On Error GoTo EH

        If ModeGate.ExtFuncEnabled = False Then
            Return False
        End If

        ProgramOptMask_Inc()

        If LoadExtendedConfig() = False Then
            ProgramOptMask_Dec()
            Return False
        End If

        If BuildParamDefinitions() = False Then
            ProgramOptMask_Dec()
            Return False
        End If

        ShowFace()

        DmrChannelModule.RefreshConfig()

        DmrZoneList.LoadZonesFromMemory()

        ' In VFO mode at least one VFO record must exist before the list is filled.
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            EnsureVfoOne()
        End If

        RefreshChannelList()

        ' With no remembered number, start at the first non-empty channel. FindFirstChannelNo
        ' returns 0 when no channel has data.
        If CurrentChannel < 1 Then
            CurrentChannel = FindFirstChannelNo()
        End If

        RefreshParamGrid()

        SuppressResize = False
        ' AdjustLayout leaves the form size alone while IsAdjusting is set, so maximizing here
        ' does not start a competing height change.
        IsAdjusting = True

        ' Skipped while pages are being rebuilt for a language change, so the window keeps its
        ' current state.
        If DmrComProtocol.PagesLanguageSwitching = False Then
            If frmDmrChannel.WindowState <> FormWindowState.Maximized Then
                frmDmrChannel.WindowState = FormWindowState.Maximized
            End If
        End If

        IsAdjusting = False

        ' Runs once the window state is final, so grid heights match the client area that results.
        AdjustLayout()

        ' Runs last because it needs the list columns built above, and it calls FitColumns on
        ' them.
        LoadColumnVisibility()

        ProgramOptMask_Dec()

        Return True

EH:
        ProgramOptMask_Dec()
        ShowErr("modDmrChannelFace->DmrChannelFace_InitOp  261001_090912")
        Return False
    End Function

    ''' <summary>
    ''' Reloads configuration and zones and rebuilds both grids each time the form is activated. Any
    ''' open editor is cancelled first, so its text is never committed into the reloaded data.
    ''' </summary>
    Friend Function OnFormActivated() As Boolean
        On Error GoTo EH

        If ModeGate.ExtFuncEnabled = False Then
            Return False
        End If

        If _isFaceBuilt = False Then
            Return False
        End If

        If IsFaceEnabled = False Then
            Return False
        End If

        CancelEdit()

        DmrChannelModule.RefreshConfig()

        DmrZoneList.LoadZonesFromMemory()

        ' BuildParamDefinitions does nothing unless the current channel's layout changed;
        ' RefreshChannelList checks the layout again.
        BuildParamDefinitions()
        RefreshChannelList()
        RefreshParamGrid()

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_OnFormActivated  261001_090913")
        Return False
    End Function

#Region "头 io"
    ''' <summary>
    ''' Copies the raw record of the current channel or VFO into the module clipboard. An empty slot
    ''' or a failed read leaves the clipboard unchanged.
    ''' </summary>
    Friend Function CopyCurrentChannel() As Boolean
        On Error GoTo EH

        Dim iNo As Integer = CurrentChannel

        If iNo < 1 OrElse IsChannelEmpty(iNo) = True Then
            Return False
        End If

        ' Channels are read by number through GetChannelRecord; VFOs are read directly at their
        ' address.
        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            If DmrChannelModule.GetChannelRecord(iNo, _clipboard) = False Then
                Return False
            End If
        Else
            If DmrChannelModule.ReadRecordAt(DmrChannelModule.VfoAddress(iNo), _clipboard) = False Then
                Return False
            End If
        End If

        _clipboardEmpty = False
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CopyCur 261008_113906")
        Return False
    End Function

    ''' <summary>
    ''' Overwrites the whole current record, name included, with the clipboard bytes. It does not
    ''' refresh the grids itself.
    ''' </summary>
    Friend Function PasteCurrentChannel() As Boolean
        On Error GoTo EH

        If _clipboardEmpty = True Then
            Return False
        End If

        Dim iNo As Integer = CurrentChannel

        If iNo < 1 Then
            Return False
        End If

        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            If DmrChannelModule.SetChannelRecord(iNo, _clipboard) = False Then
                Return False
            End If
        Else
            If DmrChannelModule.WriteRecordAt(DmrChannelModule.VfoAddress(iNo), _clipboard) = False Then
                Return False
            End If
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_PasteCur 261008_113906")
        Return False
    End Function

    Friend Function PasteAsNewChannel() As Integer  ' 返回新通道号，失败0
        On Error GoTo EH

        If _clipboardEmpty = True Then
            Return 0
        End If

        Dim iNewNo As Integer

        ' In channel mode a new channel is allocated; in VFO mode the first empty VFO is used.
        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            iNewNo = DmrChannelModule.AddChannel()
            If iNewNo < 1 Then
                Return 0
            End If
            If DmrChannelModule.SetChannelRecord(iNewNo, _clipboard) = False Then
                Return 0
            End If
        Else
            iNewNo = DmrChannelModule.FindFirstEmptyVfo()
            If iNewNo < 1 Then
                Return 0
            End If
            If DmrChannelModule.WriteRecordAt(DmrChannelModule.VfoAddress(iNewNo), _clipboard) = False Then
                Return 0
            End If
        End If

        Return iNewNo

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_PasteAsNew 261008_113906")
        Return 0
    End Function

    ''' <summary>
    ''' Copies the clipboard into the other kind of object. From channel mode it overwrites the
    ''' remembered VFO, whether or not that VFO holds data; from VFO mode it writes into a newly
    ''' added channel.
    ''' </summary>
    Friend Function CrossCopyChannel() As Boolean
        On Error GoTo EH

        If _clipboardEmpty = True Then
            Return False
        End If

        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            ' For example, LastVfoChannel 0, or a number beyond DMRCH_VFO_CNT, falls back to VFO
            ' 1.
            Dim iNo As Integer = LastVfoChannel
            If iNo < 1 OrElse iNo > DmrChannelModule.DMRCH_VFO_CNT Then
                iNo = 1
            End If
            If DmrChannelModule.WriteRecordAt(DmrChannelModule.VfoAddress(iNo), _clipboard) = False Then
                Return False
            End If
        Else
            Dim iNewNo As Integer = DmrChannelModule.AddChannel()
            If iNewNo < 1 Then
                Return False
            End If
            If DmrChannelModule.SetChannelRecord(iNewNo, _clipboard) = False Then
                Return False
            End If
        End If
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CrossCopy 261008_113906")
        Return False
    End Function

    ''' <summary>
    ''' Builds a fresh context menu for the channel list. Item Tags '1'..'5' tell the click handler
    ''' which action was chosen, and paste-type entries are disabled while the clipboard is empty.
    ''' The VFO menu uses only tags 1, 2 and 4.
    ''' </summary>
    Friend Function ShowChannelMenu(ByVal pt As Point) As Boolean
        On Error GoTo EH

        If IsFaceEnabled = False Then
            Return False
        End If

        Dim cms As New ContextMenuStrip

        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            AddMenuItem(cms, mstrSoftFace(3319), "1", True)
            AddMenuItem(cms, mstrSoftFace(3338), "2", HasClipboard())
            AddMenuItem(cms, mstrSoftFace(3345), "3", HasClipboard())
            AddMenuItem(cms, mstrSoftFace(3346), "4", HasClipboard())
            cms.Items.Add(New ToolStripSeparator)
            AddMenuItem(cms, mstrSoftFace(3347), "5", True)
        Else
            AddMenuItem(cms, mstrSoftFace(3349), "1", True)
            AddMenuItem(cms, mstrSoftFace(3350), "2", HasClipboard())
            AddMenuItem(cms, mstrSoftFace(3352), "4", HasClipboard())
        End If

        ' The previous menu is disposed before the new one replaces it, so the form holds one menu
        ' at a time.
        If frmDmrChannel.cmsDmrCh Is Nothing = False Then
            frmDmrChannel.cmsDmrCh.Dispose()
        End If

        frmDmrChannel.cmsDmrCh = cms

        cms.Show(frmDmrChannel.dgvDmrChannel_0000, pt)

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_MenuShow 261008_113906")
        Return False
    End Function

    Private Sub AddMenuItem(ByVal cms As ContextMenuStrip, ByVal strText As String, ByVal strTag As String, ByVal bEnable As Boolean)
        Dim tsi As New ToolStripMenuItem(strText)
        tsi.Tag = strTag
        tsi.Enabled = bEnable

        cms.Items.Add(tsi)
        Return
    End Sub

    Friend Function HasClipboard() As Boolean
        Return Not _clipboardEmpty
    End Function

#End Region

#Region "头 ver"
    ''' <summary>
    ''' Repeats the gates that OnFormActivated checks itself, then runs it.
    ''' </summary>
    Friend Function CanActivateFace() As Boolean
        If ModeGate.ExtFuncEnabled = False Then
            Return False
        End If

        If _isFaceBuilt = False Then
            Return False
        End If

        If IsFaceEnabled = False Then
            Return False
        End If

        Return OnFormActivated()
    End Function
#End Region 'ver

#Region "2.1 Config"
    ''' <summary>
    ''' Only a failure of DmrChannelModule.LoadExtConfig fails this; the result of the zone
    ''' configuration load is ignored.
    ''' </summary>
    Friend Function LoadExtendedConfig() As Boolean
        On Error GoTo EH

        If DmrChannelModule.LoadExtConfig() = False Then
            Return False
        End If

        DmrZoneList.LoadExtConfig()

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_Get_ExtCfg  261001_090914")
        Return False
    End Function

#End Region

#Region "2.2 Param"
    ''' <summary>
    ''' INI key names for the visibility of list columns 0..3, indexed by list column.
    ''' </summary>
    Private Function GetColumnKey(ByVal iCol As Integer) As String
        Select Case iCol
            Case 0
                Return "DmrCh_Col_Name"
            Case 1
                Return "DmrCh_Col_Type"
            Case 2
                Return "DmrCh_Col_FreRx"
            Case 3
                Return "DmrCh_Col_FreTx"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Keeps printable ASCII (codes 32–126) and characters U+4E00–U+9FA5, and turns every other
    ''' character into '?'. For example, 'Ab' followed by a tab and 'é' becomes 'Ab??'.
    ''' </summary>
    Private Function CleanText(ByVal strValue As String) As String
        Dim strR As String = ""
        Dim j As Integer
        Dim i As Integer

        For j = 1 To Len(strValue)
            i = AscW(Mid(strValue, j, 1))

            If (i >= 32 AndAlso i <= 126) OrElse (i >= &H4E00 AndAlso i <= &H9FA5) Then
                strR = strR & Mid(strValue, j, 1)
            Else
                strR = strR & "?"
            End If
        Next j

        Return strR
    End Function

    ''' <summary>
    ''' Cuts text to a width budget, counting 16 units for any character above code 255 and 8 units
    ''' otherwise. With budget 32, 'ABCDE' is cut to 'ABCD' because the fifth character reaches 40.
    ''' Two wide characters use exactly 32, so a third is dropped.
    ''' </summary>
    Private Function CutToWidth(ByVal strValue As String, ByVal iBudget As Integer) As String
        Dim iUed As Integer = 0
        Dim i As Integer

        For i = 1 To Len(strValue)
            If AscW(Mid(strValue, i, 1)) > 255 Then
                iUed = iUed + 16  '汉字宽
            Else
                iUed = iUed + 8  '数字宽
            End If

            If iUed > iBudget Then
                Return Mid(strValue, 1, i - 1)
            End If
        Next i

        Return strValue
    End Function

    ''' <summary>
    ''' For example, code 7 gives the key DmrCh_Chk_0007.
    ''' </summary>
    Private Function GetRowCheckKey(ByVal iCode As Integer) As String
        Return ("DmrCh_Chk_" & iCode.ToString("0000"))
    End Function

    ''' <summary>
    ''' For codes 0–3, which are the fixed list columns, returns that column's visibility. For other
    ''' codes returns the extra-column flag from _rowChecks. Codes outside 0..124 report false.
    ''' </summary>
    Friend Function IsParamEnabled(ByVal iCode As Integer) As Boolean
        Dim iCol As Integer
        Dim bRet As Boolean

        ' Maps parameter code to fixed list column: name 0→0, type 3→1, RX 1→2, TX 2→3. Any other
        ' code gives -1.
        iCol = MapColumnIndex(iCode)
        If iCol >= 0 Then
            bRet = _columnVisible(iCol)
        Else  '参数行
            If iCode < 0 Then
                Return False
            End If
            If iCode > 124 Then
                Return False
            End If

            bRet = _rowChecks(iCode)
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' Only the exact value '1' turns a flag on, so a missing key leaves that parameter out of the
    ''' list.
    ''' </summary>
    Friend Function LoadRowChecks() As Boolean
        On Error GoTo EH

        Dim i As Integer

        For i = 0 To 124
            If ReadIni("DMR_Channel", GetRowCheckKey(i)) = "1" Then
                _rowChecks(i) = True
            Else
                _rowChecks(i) = False
            End If
        Next

        Return True
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_RowChkLoad  261001_090915")
        Return False
    End Function

    ''' <summary>
    ''' Fixed columns default to visible: '1', an empty value and the text 'Error' all mean shown,
    ''' and any other value hides the column.
    ''' </summary>
    Friend Function LoadColumnVisibility() As Boolean
        On Error GoTo EH

        Dim i As Integer
        Dim strV As String

        For i = 0 To 3
            strV = ReadIni("DMR_Channel", GetColumnKey(i))
            If strV = "1" OrElse strV = "Error" OrElse strV = "" Then
                _columnVisible(i) = True
            Else
                _columnVisible(i) = False
            End If
        Next i

        ' Row checks are loaded here too. They are then applied without saving, so the INI is not
        ' rewritten with values just read from it.
        LoadRowChecks()
        ApplyColumnVisibility(False)

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ColLoad  261001_090916")
        Return False
    End Function

    ''' <summary>
    ''' Sizing rule per list column name: a weight for sharing spare space, a minimum width and a
    ''' preferred width. Parameter columns named colP&lt;code&gt; fall to the default case.
    ''' </summary>
    Private Sub GetColumnSizing(ByVal strName As String, ByRef iWeight As Integer, ByRef iMin As Integer, ByRef iWant As Integer)
        Select Case strName
            Case "colName"
                iWeight = 16
                iMin = 90
                iWant = DMRCHF_NAME_W_BASE
            Case "colType"
                iWeight = 8
                iMin = 44
                iWant = 60
            Case "colRx", "colTx"
                iWeight = 10
                iMin = 76
                iWant = 100
            Case Else
                iWeight = 10
                iMin = 70
                iWant = 110
        End Select

        Return
    End Sub

    ''' <summary>
    ''' Sum of the preferred widths of the visible columns; AdjustLayout uses it to size the list.
    ''' For example, the four fixed columns alone give 150+60+100+100 = 410. Returns 0 on error.
    ''' </summary>
    Friend Function GetVisibleColumnsWidth() As Integer
        Dim iWeight As Integer
        Dim iMin As Integer
        Dim iWant As Integer
        Dim dgv As DataGridView = frmDmrChannel.dgvDmrChannel_0000
        On Error GoTo EH
        Dim i As Integer
        Dim iTotal As Integer = 0

        For i = 0 To dgv.Columns.Count - 1
            If dgv.Columns(i).Visible = True Then
                GetColumnSizing(dgv.Columns(i).Name, iWeight, iMin, iWant)
                iTotal = iTotal + iWant
            End If
        Next i

        Return iTotal

EH:
        Return 0
    End Function

    ''' <summary>
    ''' Shares the grid's usable width among the visible columns by weight, never going below each
    ''' column's minimum. Rounding leftovers are spread by weight, and the last column takes
    ''' whatever remains.
    ''' </summary>
    Friend Function FitColumns() As Boolean
        Dim iWeight As Integer
        Dim iMin As Integer
        Dim iWant As Integer
        Dim dgv As DataGridView = frmDmrChannel.dgvDmrChannel_0000
        Dim i As Integer
        Dim iCount As Integer
        Dim iAvail As Integer
        Dim iSum As Integer
        Dim iExtra As Integer
        Dim iAdd As Integer
        Dim iW As Integer
        Dim iWeightSum As Integer
        Dim iMinSum As Integer
        Dim aiCol(63) As Integer
        Dim aiWeight(63) As Integer
        Dim aiMin(63) As Integer
        Dim aiWidth(63) As Integer
        On Error GoTo EH

        If dgv.Columns.Count < 1 Then
            Return True
        End If

        ' The row header width and any visible vertical scrollbar are taken off, because
        ' BeautifyGrid allows only vertical scrolling and the columns must fit beside it.
        iAvail = dgv.ClientSize.Width - dgv.RowHeadersWidth

        Dim ctl As Control
        For Each ctl In dgv.Controls
            If TypeOf ctl Is VScrollBar AndAlso ctl.Visible = True Then
                iAvail = iAvail - ctl.Width
            End If
        Next

        ' Too narrow to lay out; the existing widths are kept.
        If iAvail < 40 Then
            Return True
        End If

        iCount = 0
        iWeightSum = 0
        iMinSum = 0
        For i = 0 To dgv.Columns.Count - 1
            ' Auto sizing is switched off on every column, hidden ones included, so the widths
            ' assigned below are not overridden.
            dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            If dgv.Columns(i).Visible = True Then
                GetColumnSizing(dgv.Columns(i).Name, iWeight, iMin, iWant)
                aiCol(iCount) = i
                aiWeight(iCount) = iWeight
                aiMin(iCount) = iMin
                iWeightSum = iWeightSum + iWeight
                iMinSum = iMinSum + iMin
                iCount = iCount + 1
            End If
        Next i

        If iCount < 1 OrElse iWeightSum < 1 Then
            Return True
        End If

        iSum = 0
        For i = 0 To iCount - 1
            ' When the minimum widths alone use all the space, each column simply gets its
            ' minimum.
            If iMinSum >= iAvail Then
                iW = aiMin(i)
            Else
                iW = CInt(CDbl(iAvail) * aiWeight(i) / iWeightSum)
                If iW < aiMin(i) Then
                    iW = aiMin(i)
                End If
            End If
            ' 8 pixels is the smallest width any column gets.
            If iW < 8 Then
                iW = 8
            End If
            aiWidth(i) = iW
            iSum = iSum + iW
        Next i

        ' For example, with 600 px and the four fixed columns (weights 16, 8, 10, 10, total 44)
        ' the shares are 218, 109, 136 and 136, which sum to 599. The remaining 1 px goes to the
        ' last column, because the weighted parts round to 0.
        iExtra = iAvail - iSum
        If iExtra > 0 Then
            For i = 0 To iCount - 1
                ' The last column takes the exact remainder, so rounding cannot leave a gap at the
                ' right edge.
                If i = iCount - 1 Then
                    iAdd = iAvail - iSum
                Else
                    iAdd = CInt(CDbl(iExtra) * aiWeight(i) / iWeightSum)
                End If
                aiWidth(i) = aiWidth(i) + iAdd
                iSum = iSum + iAdd
            Next i
        End If

        For i = 0 To iCount - 1
            If aiWidth(i) < 8 Then
                aiWidth(i) = 8
            End If
            dgv.Columns(aiCol(i)).Width = aiWidth(i)
        Next i

        Return True
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ColFit  261001_090917")
        Return False
    End Function

    ''' <summary>
    ''' Applies _columnVisible to the four fixed list columns when they exist, refits the widths,
    ''' syncs the parameter grid's checkbox column with IsParamEnabled, and writes the four flags to
    ''' the INI only when bSave is True.
    ''' </summary>
    Friend Function ApplyColumnVisibility(ByVal bSave As Boolean) As Boolean
        On Error GoTo EH

        Dim iGR As Integer
        Dim i As Integer

        If frmDmrChannel.dgvDmrChannel_0000.Columns.Count >= DMRCHF_COLCHK_CNT Then
            For i = 0 To 3
                frmDmrChannel.dgvDmrChannel_0000.Columns(i).Visible = _columnVisible(i)
            Next i

            FitColumns()
        End If

        ' The checkbox column (cell 2) reflects both fixed-column visibility and the extra-column
        ' flags.
        For iGR = 0 To _gridRowCount - 1
            Dim iRow As Integer
            If frmDmrChannel.dgvDmrChannel_0001.Rows.Count > iGR Then
                iRow = GetParamIndex(iGR)
                If iRow >= 0 Then
                    frmDmrChannel.dgvDmrChannel_0001.Rows(iGR).Cells(2).Value = IsParamEnabled(_paramCodes(iRow))
                End If
            End If
        Next

        If bSave = True Then
            For i = 0 To 3
                If _columnVisible(i) = True Then
                    WriteIni("DMR_Channel", GetColumnKey(i), "1")
                Else
                    WriteIni("DMR_Channel", GetColumnKey(i), "0")
                End If
            Next
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ColApply  261001_090918")
        Return False
    End Function

    ''' <summary>
    ''' Handles a click on a parameter row's checkbox. Codes 0–3 toggle a fixed list column, and
    ''' codes 4..124 add or remove that parameter as an extra list column. Returns 1 when something
    ''' changed and 0 otherwise, which includes codes 125..127.
    ''' </summary>
    Friend Function ToggleRowChecked(ByVal iGridRow As Integer) As Integer
        On Error GoTo EH

        Dim iRow As Integer
        Dim iCode As Integer
        Dim iCol As Integer

        iRow = GetParamIndex(iGridRow)
        If iRow < 0 Then
            Return 0
        End If

        iCode = _paramCodes(iRow)
        iCol = MapColumnIndex(iCode)

        If iCol >= 0 Then
            _columnVisible(iCol) = Not _columnVisible(iCol)
            ' The change is saved at once; ApplyColumnVisibility also refits the columns and
            ' updates the checkboxes.
            ApplyColumnVisibility(True)
            If _columnVisible(iCol) = True Then
                ShowHint(String.Format(mstrSoftFace(3436), GetColumnTitle(iCol)))
            Else
                ShowHint(String.Format(mstrSoftFace(3437), GetColumnTitle(iCol)))
            End If
        ElseIf iCode >= 0 AndAlso iCode <= 124 Then
            _rowChecks(iCode) = Not _rowChecks(iCode)
            If _rowChecks(iCode) = True Then
                WriteIni("DMR_Channel", GetRowCheckKey(iCode), "1")
                ShowHint(String.Format(mstrSoftFace(3438), _paramNames(iRow)))
            Else
                WriteIni("DMR_Channel", GetRowCheckKey(iCode), "0")
                ShowHint(String.Format(mstrSoftFace(3439), _paramNames(iRow)))
            End If

            ' The list columns are rebuilt from _rowChecks and the list refilled, so a new column
            ' gets a value for every channel.
            BuildChannelColumns()
            RefreshChannelList()
        Else
            Return 0
        End If

        Return 1

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_RowToggle  261001_090919")
        Return 0
    End Function

    ''' <summary>
    ''' Applies the look and behaviour shared by both grids: single full-row selection, no user
    ''' resizing or row adding, editing only in code (this module lays its own editor controls over
    ''' cells), and no sorting, so row order keeps matching channel and parameter order.
    ''' </summary>
    Private Sub BeautifyGrid(ByVal dgv As DataGridView)
        dgv.EnableHeadersVisualStyles = False
        dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        dgv.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Sunken
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.MultiSelect = False
        dgv.DefaultCellStyle.SelectionBackColor = Color.FromArgb(255, 146, 192, 243)
        dgv.DefaultCellStyle.SelectionForeColor = Color.Black
        dgv.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Yellow
        dgv.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
        dgv.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(255, 240, 240, 240)
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgv.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgv.ColumnHeadersHeight = 34
        dgv.RowTemplate.Height = 28
        dgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.EditMode = DataGridViewEditMode.EditProgrammatically
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgv.ScrollBars = ScrollBars.Vertical

        Dim c As DataGridViewColumn
        For Each c In dgv.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' DoubleBuffered is not public on DataGridView, so reflection is used to turn it on, which
        ' reduces flicker when rows are refilled.
        Dim pi As Reflection.PropertyInfo = GetType(DataGridView).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If pi IsNot Nothing Then
            pi.SetValue(dgv, True, Nothing)
        End If

        Return
    End Sub

    ''' <summary>
    ''' Uses the current layout's tint.
    ''' </summary>
    Private Sub ColorRow(ByVal dgv As DataGridView, ByVal iRow As Integer, ByVal iSeqBase As Integer)
        ColorRow(dgv, iRow, iSeqBase, _currentLayout)
        Return
    End Sub

    ''' <summary>
    ''' Writes the row header number, padded to 4 characters, and alternates the row background: odd
    ''' rows are white and even rows get a tint chosen by iSet (0 gives one tint, any other value
    ''' the second).
    ''' </summary>
    Private Sub ColorRow(ByVal dgv As DataGridView, ByVal iRow As Integer, ByVal iSeqBase As Integer, ByVal iSet As Integer)
        Dim R0 As Integer
        Dim G0 As Integer
        Dim B0 As Integer

        If iSeqBase >= 0 Then
            ' The header text is also how RefreshChannelRow, SelectChannelRow and GetRowIndex find
            ' a channel's row, so it must stay numeric. For example, channel 7 becomes '   7'.
            dgv.Rows(iRow).HeaderCell.Value = CStr(iSeqBase).PadLeft(4)
            dgv.Rows(iRow).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

        If iSet = 0 Then  '数字
            R0 = 232
            G0 = 240
            B0 = 250
        Else  '模拟
            R0 = 232
            G0 = 242
            B0 = 242
        End If

        If iRow Mod 2 <> 0 Then
            dgv.Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
        Else
            dgv.Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, R0, G0, B0)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Parameter code to list column: name 0→0, type 3→1, RX 1→2, TX 2→3.
    ''' </summary>
    Friend Function MapColumnIndex(ByVal iCode As Integer) As Integer  ' iCode  0~3 或 -1不是列
        Select Case iCode
            Case 0
                Return 0
            Case 3
                Return 1
            Case 1
                Return 2
            Case 2
                Return 3
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Returns the X of a column header in form client coordinates, used to place the hint under
    ''' the hovered column. An out-of-range index, such as -1 for a row header, gives the grid's own
    ''' Left.
    ''' </summary>
    Friend Function GetColumnLeft(ByVal dgv As DataGridView, ByVal iCol As Integer) As Integer
        On Error GoTo EH
        Dim r0 As Rectangle
        Dim pt As Point

        If dgv Is Nothing Then
            Return DMRCHF_FACE_LEFT
        End If

        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then
            Return dgv.Left
        End If

        r0 = dgv.GetCellDisplayRectangle(iCol, -1, False)
        pt = dgv.PointToScreen(r0.Location)
        pt = frmDmrChannel.PointToClient(pt)

        Return pt.X

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ColLeft  261001_090920")
        Return DMRCHF_FACE_LEFT
    End Function

    Friend Function GetColumnTitle(ByVal iCol As Integer) As String  ' iCol 0~3
        Select Case iCol
            Case 0
                Return mstrSoftFace(3440)
            Case 1
                Return mstrSoftFace(3441)
            Case 2
                Return mstrSoftFace(3442)
            Case 3
                Return mstrSoftFace(3443)
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Colours one column header to mark the cell being edited. Calling again with the same key
    ''' changes nothing; a different key first restores the previous header, so only one header is
    ''' ever highlighted. strKey '1' means the parameter grid and '0' the list, which
    ''' RestoreColumnHeader relies on to find the grid.
    ''' </summary>
    Friend Function HighlightColumnHeader(ByVal dgv As DataGridView, ByVal iCol As Integer, ByVal strKey As String) As Boolean
        On Error GoTo EH

        If _highlightKey = (strKey & "|" & CStr(iCol)) Then
            Return True
        End If

        RestoreColumnHeader()

        If iCol < 0 OrElse iCol > dgv.Columns.Count - 1 Then
            Return False
        End If

        Dim column As DataGridViewColumn = dgv.Columns(iCol)

        ' The original colours are saved before recolouring so they can be put back.
        _headerBackColor = column.HeaderCell.Style.BackColor
        _headerForeColor = column.HeaderCell.Style.ForeColor

        column.HeaderCell.Style.BackColor = _highlightBackColor
        column.HeaderCell.Style.ForeColor = _highlightForeColor
        _highlightKey = strKey & "|" & CStr(iCol)

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_EditColHeader  261001_090921")
        Return False
    End Function

    ''' <summary>
    ''' Undoes HighlightColumnHeader from the stored key. A malformed key is simply cleared, and on
    ''' success the key is always left empty.
    ''' </summary>
    Friend Function RestoreColumnHeader() As Boolean
        Dim arr() As String
        On Error GoTo EH

        If _highlightKey = "" Then
            Return True
        End If

        arr = Split(_highlightKey, "|", , CompareMethod.Text)
        If arr.Length <> 2 Then
            _highlightKey = ""
            Return True
        End If

        Dim dgv As DataGridView
        If arr(0) = "1" Then
            dgv = frmDmrChannel.dgvDmrChannel_0001
        Else
            dgv = frmDmrChannel.dgvDmrChannel_0000
        End If

        ' A column index that no longer exists, for example after the list columns were rebuilt,
        ' is skipped, but the key is still cleared.
        Dim iCol As Integer = CInt(Val(arr(1)))
        If iCol >= 0 AndAlso iCol <= dgv.Columns.Count - 1 Then
            Dim column As DataGridViewColumn = dgv.Columns(iCol)
            column.HeaderCell.Style.BackColor = _headerBackColor
            column.HeaderCell.Style.ForeColor = _headerForeColor
        End If

        _highlightKey = ""

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_EditColHeaderRestore  261001_090922")
        Return False
    End Function

    ''' <summary>
    ''' Recreates the parameter grid rows for the current table: one row per parameter, holding its
    ''' name, an empty value and a checkbox set from IsParamEnabled. RefreshParamGrid fills in the
    ''' values later.
    ''' </summary>
    Friend Function BuildParamRows() As Boolean
        On Error GoTo EH

        ' Click tracking refers to the old rows, so it is reset before they are cleared.
        ResetClickState()

        frmDmrChannel.dgvDmrChannel_0001.SuspendLayout()
        frmDmrChannel.dgvDmrChannel_0001.Rows.Clear()

        ' When the grid already has three columns they are kept and only their titles refreshed.
        If frmDmrChannel.dgvDmrChannel_0001.Columns.Count <> 3 Then
            frmDmrChannel.dgvDmrChannel_0001.Columns.Clear()
            frmDmrChannel.dgvDmrChannel_0001.Columns.Add("colName", mstrSoftFace(3444))
            frmDmrChannel.dgvDmrChannel_0001.Columns.Add("colVal", mstrSoftFace(3445))
            frmDmrChannel.dgvDmrChannel_0001.Columns.Add("colChk", mstrSoftFace(3446))
        Else
            frmDmrChannel.dgvDmrChannel_0001.Columns(0).HeaderText = mstrSoftFace(3444)
            frmDmrChannel.dgvDmrChannel_0001.Columns(1).HeaderText = mstrSoftFace(3445)
            frmDmrChannel.dgvDmrChannel_0001.Columns(2).HeaderText = mstrSoftFace(3446)
        End If

        ' The checkbox column is fixed at 46 px, the value column starts at the default width that
        ' AdjustLayout later recomputes, and the name column fills the rest.
        frmDmrChannel.dgvDmrChannel_0001.Columns(2).Width = 46
        frmDmrChannel.dgvDmrChannel_0001.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmDmrChannel.dgvDmrChannel_0001.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        frmDmrChannel.dgvDmrChannel_0001.Columns(1).Width = DMRCHF_VAL_W_DEF
        frmDmrChannel.dgvDmrChannel_0001.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim i As Integer
        Dim iCode As Integer

        _gridRowCount = 0
        For i = 0 To RowCount - 1
            iCode = _paramCodes(i)
            frmDmrChannel.dgvDmrChannel_0001.Rows.Add(New Object() {_paramNames(i), "", ""})
            _gridRowMap(_gridRowCount) = i
            _gridRowCount = _gridRowCount + 1
            ' The third cell is replaced by a checkbox cell because the column was added as a text
            ' column.
            frmDmrChannel.dgvDmrChannel_0001.Rows(_gridRowCount - 1).Cells(2) = New DataGridViewCheckBoxCell()
            frmDmrChannel.dgvDmrChannel_0001.Rows(_gridRowCount - 1).Cells(2).Value = IsParamEnabled(iCode)
        Next i

        BeautifyGrid(frmDmrChannel.dgvDmrChannel_0001)

        frmDmrChannel.dgvDmrChannel_0001.ResumeLayout(True)
        Return True

EH:
        frmDmrChannel.dgvDmrChannel_0001.ResumeLayout(True)
        ShowErr("modDmrChannelFace->DmrChannelFace_BuildParamRows  261001_090923")
        Return False
    End Function

    ''' <summary>
    ''' Returns -1 for any index outside the built rows, so callers can pass a hit-test row index
    ''' directly.
    ''' </summary>
    Friend Function GetParamIndex(ByVal iGridRow As Integer) As Integer
        If iGridRow < 0 OrElse iGridRow > _gridRowCount - 1 Then
            Return -1
        Else
            Return _gridRowMap(iGridRow)
        End If
    End Function

    ''' <summary>
    ''' Inverse of GetParamIndex, found by a linear search; -1 when the parameter row has no grid
    ''' row.
    ''' </summary>
    Friend Function FindGridRow(ByVal iRow As Integer) As Integer
        Dim i As Integer

        For i = 0 To _gridRowCount - 1
            If _gridRowMap(i) = iRow Then
                Return i
            End If
        Next i
        Return -1
    End Function

    ''' <summary>
    ''' Rebuilds the list columns: the four fixed ones, then one 'colP&lt;code&gt;' column per
    ''' checked parameter, in table order. The column name carries the code so GetCellHint and
    ''' GetParamCodeForColumn can recover it. For example, with codes 5 and 18 checked, columns 4
    ''' and 5 are colP5 and colP18 and _listColumnCount becomes 6.
    ''' </summary>
    Friend Function BuildChannelColumns() As Boolean
        Dim dgv As DataGridView = frmDmrChannel.dgvDmrChannel_0000
        On Error GoTo EH
        Dim iRows As Integer
        Dim iCol As Integer
        Dim iCode As Integer

        dgv.Columns.Clear()

        dgv.Columns.Add("colName", mstrSoftFace(3440))
        dgv.Columns.Add("colType", mstrSoftFace(1020))
        dgv.Columns.Add("colRx", mstrSoftFace(3442))
        dgv.Columns.Add("colTx", mstrSoftFace(3443))

        dgv.Columns(0).Width = DMRCHF_NAME_W_BASE
        dgv.Columns(1).Width = 60
        dgv.Columns(2).Width = 100
        dgv.Columns(3).Width = 100

        iCol = 4
        For iRows = 0 To RowCount - 1
            iCode = _paramCodes(iRows)
            ' Codes 0–3 already have fixed columns, and codes above 124 have no check flag.
            If MapColumnIndex(iCode) < 0 Then
                If iCode >= 0 AndAlso iCode <= 124 Then
                    If _rowChecks(iCode) = True Then
                        dgv.Columns.Add("colP" & CStr(iCode), _paramNames(iRows))
                        dgv.Columns(dgv.Columns.Count - 1).Width = 110
                        _listColumnRows(iCol) = iRows
                        iCol = iCol + 1
                    End If
                End If
            End If
        Next

        _listColumnCount = iCol
        BeautifyGrid(dgv)

        dgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv.TopLeftHeaderCell.Value = mstrSoftFace(3447)

        ' Columns.Clear recreated the fixed columns as visible, so their stored visibility is
        ' applied again.
        ApplyColumnVisibility(False)

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_BuildListCols  261001_090924")
        Return False
    End Function

    ''' <summary>
    ''' Reads parameter row iRow for another channel by pointing CurrentChannel at it for the
    ''' duration of GetParamValue, which only reads the current one. The row definitions used are
    ''' those of the layout currently built.
    ''' </summary>
    Friend Function GetValueForChannel(ByVal iRow As Integer, ByVal iChNo As Integer) As String
        On Error GoTo EH

        Dim iNo As Integer

        iNo = CurrentChannel
        CurrentChannel = iChNo

        Dim strV As String = GetParamValue(iRow)

        CurrentChannel = iNo
        Return strV

EH:
        Return ""
    End Function

#End Region

#Region "2.3 Show"
    ''' <summary>
    ''' Chooses the digital layout (0) or the analog layout (1) from the current channel, and
    ''' rebuilds the parameter table and both grids only when that choice changes. With no current
    ''' channel the digital layout is used. Each call below fills one row with its row index, code,
    ''' name, type, offset, max/bit/mask/reference value and choices.
    ''' </summary>
    Friend Function BuildParamDefinitions() As Boolean
        On Error GoTo EH

        Dim iCodeX As Integer
        Dim iOneVfo As Integer

        iOneVfo = 0
        If CurrentChannel >= 1 Then
            If IsDigitalChannel(CurrentChannel) = False Then
                iOneVfo = 1
            End If
        End If

        ' The same layout is already built, so the table and grids are kept; this keeps moving
        ' between channels of one kind cheap. Callers force a rebuild by setting _currentLayout to
        ' -1 first.
        If _currentLayout = iOneVfo Then
            _isFaceBuilt = True
            Return True
        End If

        _currentLayout = iOneVfo

        ' ReDim discards the old table; every used row is filled again below.
        ReDim _paramCodes(DMRCHF_ROW_MAX - 1)
        ReDim _paramNames(DMRCHF_ROW_MAX - 1)
        ReDim _paramTypes(DMRCHF_ROW_MAX - 1)
        ReDim _paramOffsets(DMRCHF_ROW_MAX - 1)
        ReDim _paramMax(DMRCHF_ROW_MAX - 1)
        ReDim _paramEnums(DMRCHF_ROW_MAX - 1)
        iCodeX = 0

        ' Rows shared by both layouts: type (code 3), name, RX and TX. Codes 0–3 are the ones
        ' MapColumnIndex maps to fixed list columns.
        SetParamDefinition(iCodeX, 3, mstrSoftFace(3448), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_DMRFLAG, -1, mstrSoftFace(3449))
        iCodeX += 1

        SetParamDefinition(iCodeX, 0, mstrSoftFace(3440), DMRCHF_TYP_TEXT, DmrChannelModule.DMRCH_OFF_NAME, 16, "")
        iCodeX += 1

        SetParamDefinition(iCodeX, 1, mstrSoftFace(3442), DMRCHF_TYP_TEXT, DmrChannelModule.DMRCH_OFF_RX, 0, "")
        iCodeX += 1

        SetParamDefinition(iCodeX, 2, mstrSoftFace(3443), DMRCHF_TYP_TEXT, DmrChannelModule.DMRCH_OFF_TX, 0, "")
        iCodeX += 1

        If iOneVfo = 0 Then

            ' Digital-only rows, codes 4..31. For NUM rows the sixth argument is the largest
            ' accepted value: code 5 accepts 0..15 and gets a drop-down, while code 9 accepts up
            ' to 255 and is typed.
            SetParamDefinition(iCodeX, 4, mstrSoftFace(3450), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_SLOT, -1, "1|2")
            iCodeX += 1

            SetParamDefinition(iCodeX, 5, mstrSoftFace(3451), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_CC_TX, 15, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 6, mstrSoftFace(3452), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_CC_RX, 15, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 7, mstrSoftFace(3453), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_POLITE, -1, mstrSoftFace(3454))
            iCodeX += 1

            SetParamDefinition(iCodeX, 8, mstrSoftFace(3455), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_RXSQL, 16, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 9, mstrSoftFace(3456), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_HOLDPV, &HFF, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 10, mstrSoftFace(3457), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_HOLDGP, &HFF, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 11, mstrSoftFace(3458), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_CALLTYPE, -1, mstrSoftFace(3459))
            iCodeX += 1

            ' Codes 12–14 are whole-byte on/off values, where only bit 0 decides the displayed
            ' state.
            SetParamDefinition(iCodeX, 12, mstrSoftFace(3460), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_SMS, 0, mstrSoftFace(3461))
            iCodeX += 1

            SetParamDefinition(iCodeX, 13, "GPS", DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_GPS, 0, mstrSoftFace(3461))
            iCodeX += 1

            SetParamDefinition(iCodeX, 14, mstrSoftFace(3462), DMRCHF_TYP_ENUM, DmrChannelModule.DMRCH_OFF_STUN, 0, mstrSoftFace(3461))
            iCodeX += 1

            SetParamDefinition(iCodeX, 15, mstrSoftFace(3463), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_TOT, 495, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 16, mstrSoftFace(3464), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_TOTPRE, 60, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 17, mstrSoftFace(3465), DMRCHF_TYP_NUM, DmrChannelModule.DMRCH_OFF_TOTREKEY, 60, "")
            iCodeX += 1

            ' For REF rows the sixth argument selects the reference table, not a limit.
            SetParamDefinition(iCodeX, 18, mstrSoftFace(3466), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_TXCONTACT, DMRCHF_REF_CONTACT, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 19, mstrSoftFace(3467), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_RXGRP, DMRCHF_REF_RXGRP, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 20, mstrSoftFace(3468), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_SCAN, DMRCHF_REF_SCAN, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 21, mstrSoftFace(3469), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_ENC, DMRCHF_REF_ENC, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 22, mstrSoftFace(3470), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_RADIOID, DMRCHF_REF_RADIOID, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 23, mstrSoftFace(3471), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_EMG, DMRCHF_REF_EMG, "")
            iCodeX += 1

            ' These rows give literal byte offsets instead of named constants. For example, code
            ' 24 is bit 1 of byte 64, and code 26 uses mask 8, a one-bit field at bit 3.
            SetParamDefinition(iCodeX, 24, mstrSoftFace(3642), DMRCHF_TYP_BIT, 64, 1, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 25, mstrSoftFace(3643), DMRCHF_TYP_BIT, 64, 2, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 26, mstrSoftFace(3644), DMRCHF_TYP_ENUMBIT, 64, 8, mstrSoftFace(3645))
            iCodeX += 1

            SetParamDefinition(iCodeX, 27, mstrSoftFace(3646), DMRCHF_TYP_BIT, 64, 5, "")
            iCodeX += 1

            ' Offset 13 with the value 5 is recognised by GetParamValue and SetParamValue as the
            ' two-bit field at bits 5–6, whatever the code. The analog layout repeats the same
            ' definition as code 102.
            SetParamDefinition(iCodeX, 28, mstrSoftFace(3474), DMRCHF_TYP_ENUMBIT, 13, 5, mstrSoftFace(3475))
            iCodeX += 1

            SetParamDefinition(iCodeX, 29, mstrSoftFace(3485), DMRCHF_TYP_ENUMBIT, 12, 1, mstrSoftFace(3486))
            iCodeX += 1

            SetParamDefinition(iCodeX, 30, mstrSoftFace(3473), DMRCHF_TYP_BIT, 12, 7, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 31, mstrSoftFace(3647), DMRCHF_TYP_REF, DmrChannelModule.DMRCH_OFF_SMSTPL, DMRCHF_REF_MSG, "")
            iCodeX += 1
        Else

            ' Analog-only rows, codes 100..127. Code 100 is read as a BCD value at byte 16 by a
            ' fixed rule, so its offset and max here are not used when reading.
            SetParamDefinition(iCodeX, 100, mstrSoftFace(3472), DMRCHF_TYP_TEXT, 16, 4, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 101, mstrSoftFace(3473), DMRCHF_TYP_BIT, 12, 7, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 102, mstrSoftFace(3474), DMRCHF_TYP_ENUMBIT, 13, 5, mstrSoftFace(3475))
            iCodeX += 1

            ' Offset 13 with the value 4 is special-cased as the single bit 4.
            SetParamDefinition(iCodeX, 103, mstrSoftFace(3476), DMRCHF_TYP_ENUMBIT, 13, 4, mstrSoftFace(3477))
            iCodeX += 1

            SetParamDefinition(iCodeX, 104, "VOX", DMRCHF_TYP_BIT, 13, 7, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 105, mstrSoftFace(3478), DMRCHF_TYP_BIT, 14, 0, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 106, mstrSoftFace(3479), DMRCHF_TYP_BIT, 14, 1, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 107, mstrSoftFace(3480), DMRCHF_TYP_BIT, 14, 2, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 108, mstrSoftFace(3481), DMRCHF_TYP_BIT, 14, 3, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 109, mstrSoftFace(3482), DMRCHF_TYP_BIT, 14, 5, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 110, mstrSoftFace(3483), DMRCHF_TYP_ENUMBIT, 15, 7, mstrSoftFace(3484))
            iCodeX += 1

            SetParamDefinition(iCodeX, 111, mstrSoftFace(3485), DMRCHF_TYP_ENUMBIT, 12, 1, mstrSoftFace(3486))
            iCodeX += 1

            ' Masks 6, 24 and 96 on byte 12 are the two-bit fields at bits 1–2, 3–4 and 5–6. Each
            ' gives a value 0..3 that indexes the row's choices.
            SetParamDefinition(iCodeX, 112, mstrSoftFace(3487), DMRCHF_TYP_ENUMBIT, 12, 6, mstrSoftFace(3488))
            iCodeX += 1

            SetParamDefinition(iCodeX, 113, mstrSoftFace(3489), DMRCHF_TYP_ENUMBIT, 12, 24, mstrSoftFace(3490))
            iCodeX += 1

            SetParamDefinition(iCodeX, 114, mstrSoftFace(3491), DMRCHF_TYP_ENUMBIT, 12, 96, mstrSoftFace(3492))
            iCodeX += 1

            SetParamDefinition(iCodeX, 115, mstrSoftFace(3493), DMRCHF_TYP_ENUMBIT, 15, &HC0, mstrSoftFace(3494))
            iCodeX += 1

            SetParamDefinition(iCodeX, 116, mstrSoftFace(3495), DMRCHF_TYP_BIT, 13, 3, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 117, mstrSoftFace(3496), DMRCHF_TYP_BIT, 13, 2, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 118, mstrSoftFace(3497), DMRCHF_TYP_BIT, 14, 4, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 119, "PTT ID", DMRCHF_TYP_ENUMBIT, 13, 3, mstrSoftFace(3498))
            iCodeX += 1

            ' The max value -1 on TONE, SCPFRE and similar rows is not used.
            SetParamDefinition(iCodeX, 120, mstrSoftFace(3499), DMRCHF_TYP_TONE, 8, -1, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 121, mstrSoftFace(3500), DMRCHF_TYP_TONE, 10, -1, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 122, mstrSoftFace(3501), DMRCHF_TYP_SCPFRE, 33, -1, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 123, mstrSoftFace(3502), DMRCHF_TYP_MEASCODE, 35, 8, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 124, mstrSoftFace(3503), DMRCHF_TYP_SPECODE, 40, 4, "")
            iCodeX += 1

            SetParamDefinition(iCodeX, 125, mstrSoftFace(3648), DMRCHF_TYP_ENUMBIT, 15, &H18, mstrSoftFace(3649))
            iCodeX += 1

            ' Byte 32 holds two 4-bit fields: the low nibble (code 126) and the high nibble (code
            ' 127), each shown as its number 0..15.
            SetParamDefinition(iCodeX, 126, mstrSoftFace(3650), DMRCHF_TYP_ENUMBIT, 32, &HF, "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15")
            iCodeX += 1

            SetParamDefinition(iCodeX, 127, mstrSoftFace(3651), DMRCHF_TYP_ENUMBIT, 32, &HF0, "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15")
            iCodeX += 1
        End If

        RowCount = iCodeX

        ' Rows first, then list columns, then visibility: BuildChannelColumns reads the new table,
        ' and ApplyColumnVisibility updates the checkboxes in the rows just built.
        BuildParamRows()

        BuildChannelColumns()

        BeautifyGrid(frmDmrChannel.dgvDmrChannel_0001)
        frmDmrChannel.dgvDmrChannel_0001.TopLeftHeaderCell.Value = mstrSoftFace(3447)

        frmDmrChannel.dgvDmrChannel_0000.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmDmrChannel.dgvDmrChannel_0000.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ApplyColumnVisibility(False)

        _isFaceBuilt = True
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_InitContacts  261001_090925")
        Return False
    End Function

    ''' <summary>
    ''' Fills one slot of the parallel arrays. iRow must be below DMRCHF_ROW_MAX; any larger index
    ''' goes to the error handler.
    ''' </summary>
    Friend Function SetParamDefinition(ByVal iRow As Integer, ByVal iCode As Integer, ByVal strName As String, ByVal iType As Integer, ByVal iOff As Integer, ByVal iMax As Integer, ByVal strEnum As String) As Boolean
        On Error GoTo EH

        _paramCodes(iRow) = iCode
        _paramNames(iRow) = strName
        _paramTypes(iRow) = iType
        _paramOffsets(iRow) = iOff
        _paramMax(iRow) = iMax
        _paramEnums(iRow) = strEnum

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_SetRow  261001_090926")
        Return False
    End Function

    ''' <summary>
    ''' Sets the display texts, fills the zone and object-mode combos, and places the channel picker
    ''' between two labels. _suppressComboEvents is raised while SelectedIndex is set from
    ''' ObjectMode, so handlers that check it ignore this programmatic selection.
    ''' </summary>
    Friend Function ShowFace() As Boolean
        On Error GoTo EH

        frmDmrChannel.btnDmrChannel_0000.Text = mstrSoftFace(3623)
        frmDmrChannel.btnDmrChannel_0001.Text = mstrSoftFace(3624)
        frmDmrChannel.btnDmrChannel_0002.Text = mstrSoftFace(3625)
        frmDmrChannel.btnDmrChannel_0003.Text = mstrSoftFace(3626)
        frmDmrChannel.btnDmrChannel_0004.Text = mstrSoftFace(3627)

        frmDmrChannel.lblDmrChannel_0002.Text = mstrSoftFace(3628)
        frmDmrChannel.lblDmrChannel_0003.Text = mstrSoftFace(3652)
        FillZoneCombo()

        _suppressComboEvents = True
        frmDmrChannel.lblDmrChannel_0004.Text = mstrSoftFace(3658)
        frmDmrChannel.cboDmrChannel_4000.Items.Clear()
        frmDmrChannel.cboDmrChannel_4000.Items.Add(mstrSoftFace(3659))
        frmDmrChannel.cboDmrChannel_4000.Items.Add(mstrSoftFace(3660))
        frmDmrChannel.cboDmrChannel_4000.SelectedIndex = ObjectMode
        ' The zone filter applies only to channels, so its combo is disabled in VFO mode.
        frmDmrChannel.cboDmrChannel_2000.Enabled = (ObjectMode = DmrChannelModule.DMROBJ_CH)
        _suppressComboEvents = False

        ' The picker spans from 6 px right of label 3 to 8 px left of label 0, at least 60 px
        ' wide. For example, label 3 at left 100 with width 40 and label 0 at left 400 give left
        ' 146 and width 246.
        Dim iCtlZ As Integer = frmDmrChannel.lblDmrChannel_0003.Left + frmDmrChannel.lblDmrChannel_0003.Width + 6
        Dim iCtlW As Integer = frmDmrChannel.lblDmrChannel_0000.Left - 8 - iCtlZ
        If iCtlW < 60 Then
            iCtlW = 60
        End If

        frmDmrChannel.cboDmrChannel_3000.Left = iCtlZ
        frmDmrChannel.cboDmrChannel_3000.Width = iCtlW

        frmDmrChannel.Text = mstrSoftFace(3121)
        frmDmrChannel.lblDmrChannel_1000.Text = ""
        frmDmrChannel.lblDmrChannel_1000.Visible = False
        _hintText = ""
        _hintLeft = -999
        _hintShown = False

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ShowFace  261001_090927")
        Return False
    End Function

    ''' <summary>
    ''' Turns a 1-based channel or VFO number into the start address of its record in gbytMcuFlash
    ''' for the current mode. Every parameter access adds an offset to this address.
    ''' </summary>
    Friend Function ResolveSlot(ByVal iNo As Integer) As Integer
        Return DmrChannelModule.ObjectAddress(ObjectMode, iNo)
    End Function

    Friend Function GetMaxChannelCount() As Integer
        Dim iR As Integer

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            iR = DmrChannelModule.DMRCH_VFO_CNT
        Else
            iR = DmrChannelModule.ChannelCount
        End If
        Return iR
    End Function

    Friend Function IsChannelEmpty(ByVal iNo As Integer) As Boolean
        Dim bBlank As Boolean

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            bBlank = DmrChannelModule.IsVfoEmpty(iNo)
        Else
            bBlank = DmrChannelModule.IsChannelEmpty(iNo)
        End If

        Return bBlank
    End Function

    Friend Function IsDigitalChannel(ByVal iNo As Integer) As Boolean
        Return DmrChannelModule.IsAddressDigital(ResolveSlot(iNo))
    End Function

    Friend Function GetChannelName(ByVal iNo As Integer) As String
        Return DmrChannelModule.ReadNameAt(ResolveSlot(iNo))
    End Function

    Friend Function SetChannelName(ByVal iNo As Integer, ByVal strName As String) As Boolean
        Return DmrChannelModule.WriteNameAt(ResolveSlot(iNo), strName)
    End Function

    Friend Function GetChannelFrequency(ByVal iNo As Integer, ByVal bTx As Boolean) As String
        Return DmrChannelModule.FrequencyTextAt(ResolveSlot(iNo), bTx)
    End Function

    ''' <summary>
    ''' VFOs ignore the zone filter; channels are shown only when IsInZone accepts them.
    ''' </summary>
    Friend Function ShouldShowChannel(ByVal iNo As Integer) As Boolean
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then  'Vfo
            Return True
        Else
            Return IsInZone(iNo)
        End If
    End Function

    ''' <summary>
    ''' Makes sure VFO mode has something to show. If no VFO is in use, it takes the first empty
    ''' one, makes it current, writes digital defaults, gives it the default frequency for RX and TX
    ''' if it still counts as empty, and names it. CurrentChannel changes as a side effect.
    ''' </summary>
    Friend Function EnsureVfoOne() As Boolean
        On Error GoTo EH

        If IsFaceEnabled = False Then
            Return False
        End If

        If DmrChannelModule.CountUsedVfos() > 0 Then
            Return True
        End If

        Dim iNewNo As Integer
        iNewNo = DmrChannelModule.FindFirstEmptyVfo()
        If iNewNo < 1 Then
            Return False
        End If

        CurrentChannel = iNewNo
        LastVfoChannel = iNewNo
        ' ApplyDefaults works on CurrentChannel in the current ObjectMode, so CurrentChannel is
        ' set first. Both callers set ObjectMode to VFO before calling this.
        ApplyDefaults(0)

        If DmrChannelModule.IsVfoEmpty(iNewNo) = True Then
            DmrChannelModule.WriteFrequency(DmrChannelModule.DMRCH_DEF_FRE_HZ, DmrChannelModule.VfoAddress(iNewNo) + DmrChannelModule.DMRCH_OFF_RX)
            DmrChannelModule.WriteFrequency(DmrChannelModule.DMRCH_DEF_FRE_HZ, DmrChannelModule.VfoAddress(iNewNo) + DmrChannelModule.DMRCH_OFF_TX)
        End If

        SetChannelName(iNewNo, String.Format(mstrSoftFace(3675), CStr(iNewNo)))

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_EnsureVfoOne  261009_234204")
        Return False
    End Function

    ''' <summary>
    ''' Switches between channel and VFO editing. It commits the open editor, remembers the current
    ''' number for the old mode, ensures a VFO exists, selects the remembered number of the new mode
    ''' or the first non-empty one, forces a layout rebuild, and refreshes the list, the grid and
    ''' the picker.
    ''' </summary>
    Friend Function ChangeObjectMode(ByVal iObjNew As Integer) As Boolean
        On Error GoTo EH

        If iObjNew <> DmrChannelModule.DMROBJ_CH AndAlso iObjNew <> DmrChannelModule.DMROBJ_VFO Then
            Return False
        End If

        If IsFaceEnabled = False Then
            Return False
        End If

        If iObjNew = ObjectMode Then
            Return True
        End If

        ' Commit first so the edit is written to the record it was opened on; changing ObjectMode
        ' changes the address.
        CommitEdit()
        ExitEditMode(False)

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            LastVfoChannel = CurrentChannel
        Else
            LastChannel = CurrentChannel
        End If

        ObjectMode = iObjNew
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            EnsureVfoOne()
        End If

        Dim iNewCh As Integer

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            iNewCh = LastVfoChannel
        Else
            iNewCh = LastChannel
        End If

        ' For example, switching to channels with LastChannel 0, or with LastChannel pointing at a
        ' channel now empty, falls back to FindFirstValidChannel, which returns 0 when nothing
        ' exists.
        If iNewCh < 1 OrElse iNewCh > GetMaxChannelCount() OrElse IsChannelEmpty(iNewCh) = True Then
            iNewCh = FindFirstValidChannel()
        End If

        CurrentChannel = iNewCh
        ' The new object may use the other layout, so the next BuildParamDefinitions call must
        ' rebuild.
        _currentLayout = -1

        frmDmrChannel.cboDmrChannel_2000.Enabled = (ObjectMode = DmrChannelModule.DMROBJ_CH)
        RefreshChannelList()
        RefreshParamGrid()
        SyncChannelCombo()

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            ShowHint(mstrSoftFace(3669))
            ShowVfoZoneHint()
        Else
            ShowHint("")
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ObjChanged  261001_090928")
        Return False
    End Function

    Friend Function FindFirstValidChannel() As Integer  ' 返回值是对象号非通道号，失败返回零
        On Error GoTo EH

        Dim i As Integer

        For i = 1 To GetMaxChannelCount()
            If IsChannelEmpty(i) = False Then
                Return i
            End If
        Next i

        Return 0

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ObjFirstNo  261001_090929")
        Return 0
    End Function

    ''' <summary>
    ''' Names the zone, numbered from 1, whose VFO entry equals the current VFO. Only the first
    ''' matching zone is shown; returns False when none matches.
    ''' </summary>
    Friend Function ShowVfoZoneHint() As Boolean
        On Error GoTo EH

        Dim i As Integer

        If ObjectMode <> DmrChannelModule.DMROBJ_VFO Then
            Return False
        End If

        If CurrentChannel < 1 Then
            Return False
        End If

        For i = 1 To DmrZoneList.ZoneCount
            If DmrZoneList.ZoneVfos(i) = CurrentChannel Then
                ShowHint(String.Format(mstrSoftFace(3668), CStr(i) & " " & DmrZoneList.GetZoneNameText(i)))
                Return True
            End If
        Next i

        Return False

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_VfoZoneHint  261001_090930")
        Return False
    End Function

    ''' <summary>
    ''' Copies the whole record of a channel over a VFO. Each side is the current object when the
    ''' form shows that mode, and the remembered one otherwise. Both must hold data, so this
    ''' overwrites an existing VFO and never creates one.
    ''' </summary>
    Friend Function FillVfoFromChannel() As Boolean
        Dim iVfo As Integer

        Dim abParamDef(127) As Byte

        On Error GoTo EH

        iVfo = LastVfoChannel
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            iVfo = CurrentChannel
        End If

        Dim iCh As Integer = LastChannel
        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            iCh = CurrentChannel
        End If

        If iVfo < 1 OrElse iVfo > DmrChannelModule.DMRCH_VFO_CNT OrElse DmrChannelModule.IsVfoEmpty(iVfo) = True Then
            ShowHint(mstrSoftFace(3674))
            Return False
        End If

        If iCh < 1 OrElse DmrChannelModule.IsChannelEmpty(iCh) = True Then
            ShowHint(mstrSoftFace(3673))
            Return False
        End If

        If DmrChannelModule.GetChannelRecord(iCh, abParamDef) = False Then
            Return False
        End If

        If DmrChannelModule.WriteRecordAt(DmrChannelModule.VfoAddress(iVfo), abParamDef) = False Then
            Return False
        End If

        RefreshChannelList()

        RefreshParamGrid()

        ShowHint(String.Format(mstrSoftFace(3672), CStr(iCh), CStr(DmrChannelModule.RecordLength)))
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_FillVfoFromCh  261001_090931")
        Return False
    End Function

    ''' <summary>
    ''' Adds a new channel holding a copy of a VFO's record and then gives it the default name
    ''' 'prefix n'. In channel mode the new channel becomes current and is selected in the list.
    ''' </summary>
    Friend Function CreateChannelFromVfo() As Boolean
        Dim iVfo As Integer

        Dim abParamDef(127) As Byte

        On Error GoTo EH

        iVfo = LastVfoChannel
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            iVfo = CurrentChannel
        End If

        If iVfo < 1 OrElse iVfo > DmrChannelModule.DMRCH_VFO_CNT OrElse DmrChannelModule.IsVfoEmpty(iVfo) = True Then
            ShowHint(mstrSoftFace(3674))
            Return False
        End If

        Dim iNewNo As Integer = DmrChannelModule.AddChannel()

        If iNewNo < 1 Then
            ShowHint(mstrSoftFace(3415))
            Return False
        End If

        If DmrChannelModule.ReadRecordAt(DmrChannelModule.VfoAddress(iVfo), abParamDef) = False Then
            Return False
        End If

        If DmrChannelModule.SetChannelRecord(iNewNo, abParamDef) = False Then
            Return False
        End If
        DmrChannelModule.IsChannelDigital(iNewNo)

        SetDefaultChannelName(iNewNo)

        If ObjectMode = DmrChannelModule.DMROBJ_CH Then
            CurrentChannel = iNewNo
            LastChannel = iNewNo
        End If

        ' The copied record may use the other layout, so a rebuild is forced.
        _currentLayout = -1
        RefreshChannelList()
        RefreshParamGrid()

        SelectChannelRow(iNewNo)

        ShowHint(String.Format(mstrSoftFace(3672), "VFO " & CStr(iVfo), CStr(DmrChannelModule.RecordLength)))

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_NewChFromVfo  261001_090932")
        Return False
    End Function

    ''' <summary>
    ''' Refills the channel list from the record image. Each non-empty record that passes the zone
    ''' filter gets a row with its number in the header, then name, type, RX, TX and any extra
    ''' parameter columns. The count label, layout, selection and picker combo are updated
    ''' afterwards.
    ''' </summary>
    Friend Function RefreshChannelList() As Boolean
        Dim iRow As Integer
        On Error GoTo EH

        If _isFaceBuilt = False Then
            Return False
        End If

        ResetClickState()
        ' Rebuilds the table first if the current channel's layout changed, so the extra columns
        ' and _listColumnRows are valid before any cell is filled.
        BuildParamDefinitions()

        frmDmrChannel.dgvDmrChannel_0000.Rows.Clear()

        Dim i As Integer

        For i = 1 To GetMaxChannelCount()
            If IsChannelEmpty(i) = True Then
                Continue For
            End If
            If ShouldShowChannel(i) = False Then
                Continue For
            End If

            iRow = frmDmrChannel.dgvDmrChannel_0000.Rows.Add

            ' The list always passes 1, so its alternate rows use the second tint.
            ColorRow(frmDmrChannel.dgvDmrChannel_0000, iRow, i, 1)

            frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(0).Value = GetChannelName(i)

            If IsDigitalChannel(i) = True Then
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(1).Value = mstrSoftFace(3504)
            Else
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(1).Value = mstrSoftFace(3505)
            End If

            frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(2).Value = GetChannelFrequency(i, False)
            frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(3).Value = GetChannelFrequency(i, True)

            Dim iCol As Integer
            For iCol = 4 To _listColumnCount - 1
                ' Each extra cell goes through GetValueForChannel, which briefly points
                ' CurrentChannel at i.
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRow).Cells(iCol).Value = GetValueForChannel(_listColumnRows(iCol), i)
            Next iCol

            ApplyChannelRowColors(iRow, i)

        Next i

        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            frmDmrChannel.lblDmrChannel_0000.Text = String.Format(mstrSoftFace(3661), DmrChannelModule.CountUsedVfos(), DmrChannelModule.DMRCH_VFO_CNT)
        Else
            ' Shows rows listed after the zone filter out of ChannelCount.
            frmDmrChannel.lblDmrChannel_0000.Text = String.Format(mstrSoftFace(3506), frmDmrChannel.dgvDmrChannel_0000.Rows.Count, DmrChannelModule.ChannelCount)
        End If

        AdjustLayout()
        SelectChannelRow(CurrentChannel)
        FillChannelCombo()
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DatToShow  261001_090933")
        Return False
    End Function


    ''' <summary>
    ''' Sizes the form and both grids. The wanted height fits the taller of the list (at least 16
    ''' rows) and the parameter grid, plus 46 px, capped at the screen's working height minus 60.
    ''' After that, each grid is clamped to the height actually available, the parameter grid is set
    ''' at the fixed left with width 200..460, and the list is placed 12 px to its right.
    ''' </summary>
    Friend Function AdjustLayout() As Boolean
        On Error GoTo EH
        Dim h0 As Integer
        Dim h1 As Integer
        Dim iXQty As Integer
        Dim iFaceWant As Integer
        Dim iCtlWant As Integer
        Dim iCtlZ As Integer
        Dim iCtlW As Integer
        Dim iValW As Integer
        Dim iScroll0 As Integer
        Dim iRowH0 As Integer
        Dim iRowH1 As Integer
        Dim ctl As Control

        iFaceWant = Screen.FromControl(frmDmrChannel).WorkingArea.Height - 60
        iRowH0 = frmDmrChannel.dgvDmrChannel_0000.RowTemplate.Height
        If frmDmrChannel.dgvDmrChannel_0000.Rows.Count > 0 Then
            iRowH0 = frmDmrChannel.dgvDmrChannel_0000.Rows(0).Height
        End If
        iRowH1 = frmDmrChannel.dgvDmrChannel_0001.RowTemplate.Height
        If frmDmrChannel.dgvDmrChannel_0001.Rows.Count > 0 Then
            iRowH1 = frmDmrChannel.dgvDmrChannel_0001.Rows(0).Height
        End If

        iXQty = Math.Max(DMRCHF_DGV0_MIN_ROW_CNT, frmDmrChannel.dgvDmrChannel_0000.Rows.Count)

        ' For example, a 34 px header and 16 rows of 28 px give 34 + 448 + 2 = 484.
        h0 = frmDmrChannel.dgvDmrChannel_0000.ColumnHeadersHeight + iXQty * iRowH0 + 2

        iXQty = frmDmrChannel.dgvDmrChannel_0001.Rows.Count
        h1 = frmDmrChannel.dgvDmrChannel_0001.ColumnHeadersHeight + iXQty * iRowH1 + 2

        iCtlWant = frmDmrChannel.dgvDmrChannel_0000.Top + Math.Max(h0, h1) + 46

        If iCtlWant > iFaceWant Then
            iCtlWant = iFaceWant
        End If

        ' Only in Normal window state and outside nested adjustments; a difference of 4 px or less
        ' is ignored, which avoids resize loops from rounding.
        If frmDmrChannel.WindowState = FormWindowState.Normal AndAlso SuppressResize = False AndAlso IsAdjusting = False Then
            If Math.Abs(frmDmrChannel.ClientSize.Height - iCtlWant) > 4 Then
                IsAdjusting = True
                frmDmrChannel.ClientSize = New Size(frmDmrChannel.ClientSize.Width, iCtlWant)
                IsAdjusting = False
            End If
        End If

        ' Height actually available below the grids' top. Both grids are clamped to it, and never
        ' below 60 px.
        iXQty = frmDmrChannel.ClientSize.Height - frmDmrChannel.dgvDmrChannel_0000.Top - 46
        If iXQty < 60 Then
            iXQty = 60
        End If

        If h0 > iXQty Then
            h0 = iXQty
        End If

        If h1 > iXQty Then
            h1 = iXQty
        End If

        If h0 < 60 Then
            h0 = 60
        End If

        If h1 < 60 Then
            h1 = 60
        End If

        If frmDmrChannel.dgvDmrChannel_0000.Height <> h0 Then
            frmDmrChannel.dgvDmrChannel_0000.Height = h0
        End If

        If frmDmrChannel.dgvDmrChannel_0001.Height <> h1 Then
            frmDmrChannel.dgvDmrChannel_0001.Height = h1
        End If

        If frmDmrChannel.dgvDmrChannel_0001.Left <> DMRCHF_FACE_LEFT Then
            frmDmrChannel.dgvDmrChannel_0001.Left = DMRCHF_FACE_LEFT
        End If

        ' For example, a client width of 1200 gives 1200 - 24 - 36 = 1140, which is limited to
        ' 460.
        iCtlW = Math.Min(460, Math.Max(DMRCHF_DGV1_W_MIN, frmDmrChannel.ClientSize.Width - 24 - frmDmrChannel.dgvDmrChannel_0001.Left))

        If frmDmrChannel.dgvDmrChannel_0001.Width <> iCtlW Then
            frmDmrChannel.dgvDmrChannel_0001.Width = iCtlW
        End If

        If frmDmrChannel.dgvDmrChannel_0001.Columns.Count >= 3 Then
            Dim iScroll1 As Integer = 0
            For Each ctl In frmDmrChannel.dgvDmrChannel_0001.Controls
                If TypeOf ctl Is VScrollBar AndAlso ctl.Visible = True Then
                    iScroll1 = ctl.Width
                End If
            Next
            ' For example, width 460 with 41 px row headers and a 17 px scrollbar gives
            ' 460-41-17-46-150 = 206, times 0.7 = 144. The floor of 60 is applied before the 0.7
            ' factor, so a small grid yields 42, which the next check raises to 60.
            iValW = CInt(Math.Max(60, (iCtlW - frmDmrChannel.dgvDmrChannel_0001.RowHeadersWidth - iScroll1 - 46 - DMRCHF_NAME_W_BASE)) * DMRCHF_VAL_W_RATIO)
            If iValW < 60 Then
                iValW = 60
            End If
            If frmDmrChannel.dgvDmrChannel_0001.Columns(1).Width <> iValW Then
                frmDmrChannel.dgvDmrChannel_0001.Columns(1).Width = iValW
            End If
        End If

        frmDmrChannel.dgvDmrChannel_0000.Left = frmDmrChannel.dgvDmrChannel_0001.Left + frmDmrChannel.dgvDmrChannel_0001.Width + 12

        iScroll0 = 0
        For Each ctl In frmDmrChannel.dgvDmrChannel_0000.Controls
            If TypeOf ctl Is VScrollBar AndAlso ctl.Visible = True Then
                iScroll0 = ctl.Width
            End If
        Next

        iCtlW = frmDmrChannel.dgvDmrChannel_0000.RowHeadersWidth + iScroll0 + GetVisibleColumnsWidth()
        ' The list may use the client width minus its left position and margins, and never less
        ' than 320 px. Its width is the preferred column total, at least 470 and at most that
        ' space.
        iCtlZ = Math.Max(320, frmDmrChannel.ClientSize.Width - 24 - frmDmrChannel.dgvDmrChannel_0000.Left - 12)
        iCtlW = Math.Min(Math.Max(DMRCHF_DGV0_W_BASE, iCtlW), iCtlZ)

        If frmDmrChannel.dgvDmrChannel_0000.Width <> iCtlW Then
            frmDmrChannel.dgvDmrChannel_0000.Width = iCtlW
        End If

        ' Columns are refit after the final width is set.
        FitColumns()

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_AdjustSize  261001_090934")
        Return False
    End Function

#End Region

#Region "2.4 Param"
    ''' <summary>
    ''' Formats one parameter of the current record as the text shown in the grid, by type and then
    ''' by code. It returns empty text when there is no current channel, when the row is out of
    ''' range, and for combinations that have no branch.
    ''' </summary>
    Friend Function GetParamValue(ByVal iRow As Integer) As String
        On Error GoTo EH

        Dim iNo As Integer = CurrentChannel
        If iNo < 1 Then
            Return ""
        End If

        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return ""
        End If

        Dim iType As Integer = _paramTypes(iRow)
        Dim iCode As Integer = _paramCodes(iRow)

        Dim iKey As Integer = ResolveSlot(iNo)
        Dim iV As Integer
        Dim iByte As Integer

        Select Case iType
            Case DMRCHF_TYP_TEXT
                If iCode = 100 Then
                    _frequencyValue = DmrChannelModule.ReadBcdFrequency(iKey + 16)
                    If _frequencyValue <= 0 Then
                        Return ""
                    End If
                    ' For example, a stored value of 12345670 shows as '012' & '.' & '34567', that
                    ' is '012.34567'. A value of 0 or less shows empty.
                    Return (_frequencyValue \ 1000000).ToString("000") & "." & ((_frequencyValue \ 10) Mod 100000).ToString("00000")
                ElseIf iCode = 0 Then
                    Return GetChannelName(iNo)
                ElseIf iCode = 1 Then
                    Return GetChannelFrequency(iNo, False)
                ElseIf iCode = 2 Then
                    Return GetChannelFrequency(iNo, True)
                End If
            Case DMRCHF_TYP_BIT
                ' For example, a BIT row with bit 7 of byte 12 and a byte of &H80 shows the 'on'
                ' text.
                iByte = gbytMcuFlash(iKey + _paramOffsets(iRow))
                If (iByte And (1 << _paramMax(iRow))) <> 0 Then
                    Return mstrSoftFace(3507)
                Else
                    Return mstrSoftFace(3508)
                End If
            Case DMRCHF_TYP_ENUMBIT
                iByte = gbytMcuFlash(iKey + _paramOffsets(iRow))
                ' A two-bit field at bits 5–6: bit 5 set gives the first text, otherwise bit 6 set
                ' gives the second, otherwise the third. A byte with both bits set shows the
                ' first.
                If iCode = 102 OrElse (_paramOffsets(iRow) = 13 AndAlso _paramMax(iRow) = 5) Then
                    If (iByte And 32) <> 0 Then
                        Return mstrSoftFace(3509)
                    ElseIf (iByte And 64) <> 0 Then
                        Return mstrSoftFace(3510)
                    Else
                        Return mstrSoftFace(3511)
                    End If
                ElseIf iCode = 103 OrElse (_paramOffsets(iRow) = 13 AndAlso _paramMax(iRow) = 4) Then
                    If (iByte And 16) <> 0 Then
                        Return mstrSoftFace(3512)
                    Else
                        Return mstrSoftFace(3513)
                    End If
                Else
                    ' Generic field: the shift is the position of the mask's lowest set bit. For
                    ' example, mask &HC0 with byte &H9F gives &H80 shifted by 6, which is 2, the
                    ' third choice. A value past the end of the list shows empty.
                    Dim iBitOff As Integer = 0
                    Do Until ((_paramMax(iRow) >> iBitOff) And 1) <> 0
                        iBitOff = iBitOff + 1
                    Loop

                    Dim iEV As Integer = (iByte And _paramMax(iRow)) >> iBitOff
                    If iEV > UBound(Split(_paramEnums(iRow), "|", , CompareMethod.Text), 1) Then
                        Return ""
                    End If
                    Return Split(_paramEnums(iRow), "|", , CompareMethod.Text)(iEV)
                End If
            Case DMRCHF_TYP_TONE
                ' Code 121 shows empty while the TX frequency text is empty.
                If iCode = 121 AndAlso GetChannelFrequency(iNo, True) = "" Then
                    Return ""
                End If
                ' The byte at offset+1 is passed first and the byte at offset second.
                Return modChannel.QtDqtIicToChar(gbytMcuFlash(iKey + _paramOffsets(iRow) + 1), gbytMcuFlash(iKey + _paramOffsets(iRow)))
            Case DMRCHF_TYP_SCPFRE
                Return ReadCtcssTone(iKey + 33)
            Case DMRCHF_TYP_MEASCODE
                Return ReadMeasCode(iKey + 35)
            Case DMRCHF_TYP_SPECODE
                Return ReadSpeCode(iKey + 40, iKey)
            Case DMRCHF_TYP_ENUM
                If iCode = 3 Then
                    If IsDigitalChannel(iNo) = True Then
                        Return mstrSoftFace(3504)
                    Else
                        Return mstrSoftFace(3505)
                    End If
                ElseIf iCode = 4 Then
                    iV = gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_SLOT)
                    ' Any stored value other than 2, including 255, shows as slot '1'.
                    If iV = 2 Then
                        Return "2"
                    Else
                        Return "1"
                    End If
                ElseIf iCode = 7 Then
                    If gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_POLITE) = 1 Then
                        Return mstrSoftFace(3514)
                    Else
                        Return mstrSoftFace(3515)
                    End If
                ElseIf iCode = 11 Then
                    Return GetCallTypeText(gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_CALLTYPE))
                ElseIf iCode = 12 OrElse iCode = 13 OrElse iCode = 14 Then
                    iByte = gbytMcuFlash(iKey + _paramOffsets(iRow))
                    If (iByte And 1) = 1 Then
                        Return mstrSoftFace(3507)
                    Else
                        Return mstrSoftFace(3508)
                    End If
                End If
            Case DMRCHF_TYP_NUM
                If iCode = 15 Then
                    ' TOT is little-endian: for example, bytes &H2C,&H01 give 300.
                    iV = gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT) + gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT + 1) * 256
                Else
                    iByte = gbytMcuFlash(iKey + _paramOffsets(iRow))
                    ' 255 means unset and shows empty. Otherwise the top bit is dropped, so &H85
                    ' shows as 5.
                    If iByte = 255 Then
                        Return ""
                    End If

                    iV = (iByte And &H7F)
                End If

                Return CStr(iV)
            Case DMRCHF_TYP_REF
                iV = gbytMcuFlash(iKey + _paramOffsets(iRow))
                ' 0 and 255 both mean no reference. Otherwise the text is the number, a space and
                ' the referenced record's name, which is the format the REF drop-down uses.
                If iV = 0 OrElse iV = &HFF Then
                    Return ""
                Else
                    Return CStr(iV) & " " & GetRefName(_paramMax(iRow), iV)
                End If
        End Select

        Return ""

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ParamGet  261001_090935")
        Return ""
    End Function

    ''' <summary>
    ''' Maps a stored byte to choice text through _callTypeCodes: stored 4 is index 3, the fourth
    ''' choice. Unknown values, 3 among them, show the first choice.
    ''' </summary>
    Friend Function GetCallTypeText(ByVal iVal As Integer) As String
        On Error GoTo EH

        Dim arr() As String = Split(mstrSoftFace(3459), "|", , CompareMethod.Text)
        Dim iIdx As Integer = Array.IndexOf(_callTypeCodes, iVal)
        If iIdx < 0 OrElse iIdx > UBound(arr, 1) Then
            iIdx = 0
        End If

        Return arr(iIdx)

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CallTypeText  261001_090936")
        Return ""
    End Function

    ''' <summary>
    ''' Inverse of GetCallTypeText on the trimmed text. Text that matches no choice gives 0.
    ''' </summary>
    Friend Function GetCallTypeCode(ByVal strText As String) As Integer
        On Error GoTo EH

        Dim arr() As String = Split(mstrSoftFace(3459), "|", , CompareMethod.Text)
        Dim iIdx As Integer

        For iIdx = 0 To UBound(arr, 1)
            If Trim(strText) = arr(iIdx) Then
                If iIdx > UBound(_callTypeCodes, 1) Then
                    Return 0
                Else
                    Return _callTypeCodes(iIdx)
                End If
            End If
        Next

        Return 0

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CallTypeVal  261001_090937")
        Return 0
    End Function

    ''' <summary>
    ''' For each reference table, the offset within a record of the byte that must hold the marker
    ''' 90 for the record to count as present; it is the record size minus one. The message table is
    ''' checked separately in GetRefName, and -1 means no check.
    ''' </summary>
    Private Function GetRefValidOffset(ByVal iRef As Integer) As Integer
        Select Case iRef
            Case DMRCHF_REF_CONTACT
                Return 32 - 1
            Case DMRCHF_REF_RXGRP
                Return 128 - 1
            Case DMRCHF_REF_SCAN
                Return 128 - 1
            Case DMRCHF_REF_ENC
                Return 64 - 1
            Case DMRCHF_REF_RADIOID
                Return 20 - 1
            Case DMRCHF_REF_EMG
                Return 48 - 1
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Display name of reference record iNo (1-based), or empty text when the table index or number
    ''' is out of range or the record is not marked present. For example, table 2 record 3 sits at
    ''' its base + 2*128. Names are the first 16 bytes of the record.
    ''' </summary>
    Friend Function GetRefName(ByVal iRef As Integer, ByVal iNo As Integer) As String
        On Error GoTo EH

        Dim iAddr As Integer
        Dim iX As Integer

        If iRef < 0 OrElse iRef > _refBaseAddr.Length - 1 Then
            Return ""
        End If

        If iNo < 1 OrElse iNo > _refMaxCount(iRef) Then
            Return ""
        End If

        iAddr = _refBaseAddr(iRef) + (iNo - 1) * _refRecordSize(iRef)

        If iRef = DMRCHF_REF_MSG Then
            If gbytMcuFlash(iAddr + 127) <> 90 Then
                Return ""
            Else
                ' Message records keep their marker at byte 127. The text is cut to width 32,
                ' which is four ASCII characters or two wide ones.
                Return CutToWidth(DatToShowInfo(iAddr, 126), 32)
            End If
        End If

        iX = GetRefValidOffset(iRef)
        If iX >= 0 Then
            If gbytMcuFlash(iAddr + iX) <> 90 Then
                Return ""
            End If
        End If

        Return DatToShowInfo(iAddr, 16)

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_RefName  261001_090938")
        Return ""
    End Function

    ''' <summary>
    ''' Lists every present record as '|n name'. The string starts with '|', so splitting it gives
    ''' an empty first element, which GetComboItems skips by starting at index 1.
    ''' </summary>
    Friend Function BuildRefList(ByVal iRef As Integer) As String
        On Error GoTo EH

        Dim i As Integer
        Dim strN As String
        Dim strLst As String = ""
        ' Scans every slot of the table, up to _refMaxCount records, with one GetRefName call
        ' each.
        For i = 1 To _refMaxCount(iRef)
            strN = GetRefName(iRef, i)
            If strN = "" Then
                Continue For
            End If

            strLst = strLst & "|" & CStr(i) & " " & strN
        Next

        Return strLst

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_RefList  261001_090939")
        Return ""
    End Function

    ''' <summary>
    ''' Parses display text for row iRow and writes it into the current record in gbytMcuFlash. For
    ''' the choice types it accepts the texts GetParamValue produces, compared case-insensitively. A
    ''' NUM value above the row's maximum also returns 3, the same code as a row out of range.
    ''' </summary>
    Friend Function SetParamValue(ByVal iRow As Integer, ByVal strVal As String) As Integer
        '0 成功
        '3 序号不在范围
        '2 参数值有误
        '1 通道不存在
        On Error GoTo EH

        Dim iNo As Integer
        Dim iCode As Integer
        Dim iType As Integer
        Dim iKey As Integer
        Dim iV As Integer
        Dim fV As Long
        Dim strValue As String

        iNo = CurrentChannel
        If iNo < 1 Then
            Return 1
        End If

        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return 3
        End If

        iType = _paramTypes(iRow)
        iCode = _paramCodes(iRow)

        iKey = ResolveSlot(iNo)

        ' Trimmed once; every branch below compares the trimmed text.
        strValue = Trim(strVal)

        Select Case iType
            Case DMRCHF_TYP_TEXT
                If iCode = 0 Then  '名称
                    ' Unsupported characters become '?', and the name is cut to width 128: 16
                    ' ASCII characters or 8 wide ones.
                    SetChannelName(iNo, CutToWidth(CleanText(strValue), 128))
                    Return 0
                End If

                If iCode = 100 Then
                    ' A negative result means the text could not be parsed. ApplyDefaults may send
                    ' empty text here.
                    fV = DmrChannelModule.ParseFrequency(strValue, True)
                    If fV < 0 Then
                        Return 2
                    End If
                    DmrChannelModule.WriteFrequency(fV, iKey + 16)
                    Return 0
                End If

                ' Setting RX also sets TX to the same value, while setting TX changes only TX.
                ' Values pass through FixFrequencyRange before the maximum check, and zero is
                ' rejected.
                If iCode = 1 OrElse iCode = 2 Then
                    fV = DmrChannelModule.ParseFrequency(strValue, False)

                    If fV < 0 Then '格式检查
                        Return 2
                    End If

                    If fV = 0 Then '空值
                        Return 2
                    End If

                    fV = DmrChannelModule.FixFrequencyRange(fV)
                    If fV > DmrChannelModule.DMRCH_FRE_MAX_HZ Then '超过最大值
                        Return 2
                    End If

                    If iCode = 1 Then
                        DmrChannelModule.WriteFrequency(fV, iKey + DmrChannelModule.DMRCH_OFF_RX)
                        DmrChannelModule.WriteFrequency(fV, iKey + DmrChannelModule.DMRCH_OFF_TX)
                    Else
                        DmrChannelModule.WriteFrequency(fV, iKey + DmrChannelModule.DMRCH_OFF_TX)
                    End If

                    Return 0
                End If

            Case DMRCHF_TYP_TONE
                If modChannel.QtDqtCharToIic(strValue) = False Then
                    Return 2
                End If

                ' QtDqtCharToIic leaves the two bytes in gbytSeqChar.
                gbytMcuFlash(iKey + _paramOffsets(iRow)) = gbytSeqChar(0)
                gbytMcuFlash(iKey + _paramOffsets(iRow) + 1) = gbytSeqChar(1)
                ' For code 120 with a TX frequency present, the same tone is also written at
                ' offsets 10–11, which is where code 121 reads.
                If iCode = 120 AndAlso GetChannelFrequency(iNo, True) <> "" Then
                    gbytMcuFlash(iKey + 10) = gbytSeqChar(0)
                    gbytMcuFlash(iKey + 11) = gbytSeqChar(1)
                End If
                Return 0
            Case DMRCHF_TYP_SCPFRE
                ' Empty text stores &HFFFF, which ReadCtcssTone shows as empty.
                If strValue = "" Then
                    gbytMcuFlash(iKey + 33) = &HFF
                    gbytMcuFlash(iKey + 34) = &HFF
                    Return 0
                ElseIf IsNumeric(strValue) = False Then
                    Return 2
                End If

                iV = CInt(strValue)
                If iV < 360 OrElse iV > 3600 Then
                    Return 2
                End If

                ' For example, 3000 gives 3000*258111/25000 = 30973.3, rounded to 30973 (&H78FD),
                ' stored low byte &HFD then high byte &H78. ReadCtcssTone turns it back into 3000.
                iV = CInt(iV * 258111L / 25000)
                gbytMcuFlash(iKey + 33) = CByte(iV Mod 256)
                gbytMcuFlash(iKey + 34) = CByte(iV \ 256)

                Return 0
            Case DMRCHF_TYP_MEASCODE
                If WriteMeasCode(iKey + 35, strValue) = False Then
                    Return 2
                End If
                Return 0
            Case DMRCHF_TYP_SPECODE
                If WriteSpeCode(iKey + 40, iKey, strValue) = False Then
                    Return 2
                End If
                Return 0
            Case DMRCHF_TYP_BIT
                ' Read-modify-write, so the other seven bits of the shared byte are kept.
                _byteValue = gbytMcuFlash(iKey + _paramOffsets(iRow))
                If strValue = mstrSoftFace(3507) Then
                    _byteValue = _byteValue Or (1 << _paramMax(iRow))
                ElseIf strValue = mstrSoftFace(3508) Then
                    _byteValue = _byteValue And Not (1 << _paramMax(iRow))
                Else
                    Return 2
                End If
                gbytMcuFlash(iKey + _paramOffsets(iRow)) = CByte(_byteValue And &HFF)

                Return 0
            Case DMRCHF_TYP_ENUMBIT
                _byteValue = gbytMcuFlash(iKey + _paramOffsets(iRow))

                If iCode = 102 OrElse (_paramOffsets(iRow) = 13 AndAlso _paramMax(iRow) = 5) Then
                    ' Bits 5–6 are cleared, then set to 01 or 10 by the chosen text; the third
                    ' text leaves them at 00.
                    _byteValue = _byteValue And Not (3 * 32)
                    If strValue = mstrSoftFace(3509) Then
                        _byteValue = _byteValue Or (1 * 32)
                    ElseIf strValue = mstrSoftFace(3510) Then
                        _byteValue = _byteValue Or (2 * 32)
                    ElseIf strValue <> mstrSoftFace(3511) Then
                        Return 2
                    End If
                ElseIf iCode = 103 OrElse (_paramOffsets(iRow) = 13 AndAlso _paramMax(iRow) = 4) Then
                    ' Bit 4 is cleared, then set only for the first text.
                    _byteValue = _byteValue And Not (1 * 16)
                    If strValue = mstrSoftFace(3512) Then
                        _byteValue = _byteValue Or (1 * 16)
                    ElseIf strValue <> mstrSoftFace(3513) Then
                        Return 2
                    End If
                Else
                    Dim iBitOff As Integer = 0
                    Do Until ((_paramMax(iRow) >> iBitOff) And 1) <> 0
                        iBitOff = iBitOff + 1
                    Loop
                    Dim iX As Integer
                    Dim iEV As Integer = -1
                    ' When several choices have the same text, the last match wins because the
                    ' loop does not stop early.
                    For iX = 0 To UBound(Split(_paramEnums(iRow), "|", , CompareMethod.Text), 1)
                        If strValue = Split(_paramEnums(iRow), "|", , CompareMethod.Text)(iX) Then
                            iEV = iX
                        End If
                    Next
                    If iEV < 0 Then
                        Return 2
                    End If

                    ' For example, mask &HF0 (code 127) with choice '5' stores 5 << 4 = &H50 and
                    ' keeps the low nibble.
                    _byteValue = _byteValue And Not _paramMax(iRow)
                    _byteValue = _byteValue Or (iEV << iBitOff)
                End If

                gbytMcuFlash(iKey + _paramOffsets(iRow)) = CByte(_byteValue And &HFF)
                Return 0
            Case DMRCHF_TYP_ENUM
                ' Changing the type writes the flag byte (1 or 255). When the new kind's area
                ' looks unwritten (&HFF), it also fills that area with defaults, and ApplyDefaults
                ' itself rewrites the flag and rebuilds the table.
                If iCode = 3 Then  '类型
                    If strValue = mstrSoftFace(3504) Then  'VFO
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_DMRFLAG) = 1
                        ' Slot byte 255 marks digital fields that were never written, and byte 12
                        ' does the same for analog fields; IsChannelAreaBlank makes the same
                        ' tests.
                        If gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_SLOT) = 255 Then
                            ApplyDefaults(0)
                        End If
                    ElseIf strValue = mstrSoftFace(3505) Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_DMRFLAG) = 255
                        If gbytMcuFlash(iKey + 12) = 255 Then
                            ApplyDefaults(1)
                        End If
                    Else
                        Return 2
                    End If

                    Return 0
                ElseIf iCode = 4 Then
                    If strValue = "1" Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_SLOT) = 1
                    ElseIf strValue = "2" Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_SLOT) = 2
                    Else
                        Return 2
                    End If
                    Return 0
                ElseIf iCode = 7 Then
                    If strValue = mstrSoftFace(3514) Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_POLITE) = 1
                    ElseIf strValue = mstrSoftFace(3515) Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_POLITE) = 0
                    Else
                        Return 2
                    End If
                    Return 0
                ElseIf iCode = 11 Then
                    ' Unknown text maps to 0 through GetCallTypeCode, so this branch never reports
                    ' an error.
                    gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_CALLTYPE) = CByte(GetCallTypeCode(strValue))
                    Return 0
                ElseIf iCode = 12 OrElse iCode = 13 OrElse iCode = 14 Then
                    If strValue = mstrSoftFace(3507) Then
                        gbytMcuFlash(iKey + _paramOffsets(iRow)) = 1
                    ElseIf strValue = mstrSoftFace(3508) Then
                        gbytMcuFlash(iKey + _paramOffsets(iRow)) = 0
                    Else
                        Return 2
                    End If
                    Return 0
                End If
            Case DMRCHF_TYP_NUM
                ' Empty text clears the value: TOT becomes 0, and other numbers become 255, which
                ' shows empty.
                If strValue = "" Then
                    If iCode = 15 Then
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT) = 0
                        gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT + 1) = 0
                    Else
                        gbytMcuFlash(iKey + _paramOffsets(iRow)) = 255
                    End If

                    Return 0
                ElseIf IsNumeric(strValue) = False Then
                    Return 2
                End If

                ' Once IsNumeric passes, Val reads the number and CInt rounds it. For example,
                ' '12.7' stores 13.
                iV = CInt(Val(strValue))
                If iV < 0 Then
                    Return 2
                End If

                If iV > _paramMax(iRow) Then
                    Return 3
                End If

                If iCode = 15 Then
                    gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT) = CByte(iV And &HFF)
                    gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_TOT + 1) = CByte((iV >> 8) And &HFF)
                Else
                    gbytMcuFlash(iKey + _paramOffsets(iRow)) = CByte(iV)
                End If

                Return 0
            Case DMRCHF_TYP_REF
                ' Only the leading number of 'n name' is used. Text without a leading number gives
                ' 0, which stores no reference.
                iV = CInt(Val(Split(strValue, " ", , CompareMethod.Text)(0)))
                If iV < 0 Then
                    Return 2
                End If

                ' Numbers up to the table's record count are accepted without checking that the
                ' record exists.
                If iV > _refMaxCount(_paramMax(iRow)) Then
                    Return 3
                End If

                gbytMcuFlash(iKey + _paramOffsets(iRow)) = CByte(iV)

                Return 0
        End Select

        ' Reached by TEXT and ENUM codes that have no branch above.
        Return 2

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ParamSet  261001_090940")
        Return 2
    End Function

    ''' <summary>
    ''' Makes iChNo current. If its layout differs from the one built, the whole list and grid are
    ''' refreshed, since RefreshChannelList rebuilds the table. Otherwise only the layout, parameter
    ''' values, picker and hint are refreshed.
    ''' </summary>
    Friend Function SelectChannel(ByVal iChNo As Integer) As Boolean
        On Error GoTo EH

        Dim iOneVfo As Integer

        iOneVfo = 0
        If iChNo >= 1 Then
            If IsDigitalChannel(iChNo) = False Then
                iOneVfo = 1
            End If
        End If

        If iOneVfo <> _currentLayout Then
            CurrentChannel = iChNo
            RefreshChannelList()
            RefreshParamGrid()
            SyncChannelCombo()

            Return True
        End If

        CurrentChannel = iChNo
        BuildParamDefinitions()
        AdjustLayout()
        RefreshParamGrid()
        SyncChannelCombo()

        ShowHint("")
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            ShowVfoZoneHint()
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_SelCh  261001_090941")
        Return False
    End Function
#End Region

#Region "2.5 ChSel"
    ''' <summary>
    ''' Item 0 is the 'all' entry and items 1..ZoneCount are the zones, so the combo index equals
    ''' ZoneIndex. A ZoneIndex past the last zone is reset to 0.
    ''' </summary>
    Friend Function FillZoneCombo() As Boolean
        On Error GoTo EH

        _isFillingZones = True

        frmDmrChannel.cboDmrChannel_2000.Items.Clear()
        frmDmrChannel.cboDmrChannel_2000.Items.Add(mstrSoftFace(3582))

        Dim i As Integer
        For i = 1 To DmrZoneList.ZoneCount
            frmDmrChannel.cboDmrChannel_2000.Items.Add(DmrZoneList.GetZoneNameText(i))
        Next i

        If ZoneIndex > DmrZoneList.ZoneCount Then
            ZoneIndex = 0
        End If

        frmDmrChannel.cboDmrChannel_2000.SelectedIndex = ZoneIndex

        _isFillingZones = False

        Return True

EH:
        _isFillingZones = False
        ShowErr("modDmrChannelFace->DmrChannelFace_FillZoneCombo  261001_090942")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the picker with the same filter the list uses, keeping _comboChannels parallel to
    ''' the items. The arrays are sized by ChannelCount and trimmed to the number actually found.
    ''' </summary>
    Friend Function FillChannelCombo() As Boolean
        On Error GoTo EH

        Dim i As Integer
        Dim iCount As Integer

        If IsFaceEnabled = False Then
            Return False
        End If

        If frmDmrChannel.cboDmrChannel_3000 Is Nothing Then
            Return False
        End If

        _suppressComboEvents = True

        frmDmrChannel.cboDmrChannel_3000.Items.Clear()
        _comboChannels = Nothing

        If DmrChannelModule.ChannelCount < 1 Then
            ' Jumping to SK0 leaves the combo and _comboChannels empty, but still clears the
            ' suppress flag and syncs.
            GoTo SK0
        End If

        Dim iArr() As Integer
        ReDim iArr(DmrChannelModule.ChannelCount - 1)
        Dim v As Object()
        ReDim v(DmrChannelModule.ChannelCount - 1)

        iCount = 0
        For i = 1 To GetMaxChannelCount()
            If IsChannelEmpty(i) = True Then
                Continue For
            End If
            If ShouldShowChannel(i) = False Then
                Continue For
            End If

            iArr(iCount) = i
            If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
                v(iCount) = mstrSoftFace(3660) & " " & CStr(i) & " " & GetChannelName(i)
            Else
                v(iCount) = CStr(i) & " " & GetChannelName(i)
            End If

            iCount = iCount + 1
        Next i

        If iCount < 1 Then
            GoTo SK0
        End If

        If iCount < iArr.Length Then
            ReDim Preserve iArr(iCount - 1)
            ReDim Preserve v(iCount - 1)
        End If

        _comboChannels = iArr
        frmDmrChannel.cboDmrChannel_3000.Items.AddRange(v)

SK0:

        _suppressComboEvents = False
        SyncChannelCombo()

        Return True

EH:
        _suppressComboEvents = False
        ShowErr("modDmrChannelFace->DmrChannelFace_ChSelFill  261001_090943")
        Return False
    End Function

    ''' <summary>
    ''' Selects the picker item for CurrentChannel, or clears the selection when that channel is not
    ''' listed, for example because the zone filter hides it.
    ''' </summary>
    Friend Function SyncChannelCombo() As Boolean
        Dim iIdx As Integer
        On Error GoTo EH

        If IsFaceEnabled = False Then
            Return False
        End If

        If frmDmrChannel.cboDmrChannel_3000 Is Nothing Then
            Return False
        End If

        If _comboChannels Is Nothing Then
            Return False
        End If

        If _comboChannels.Length < 1 Then
            Return False
        End If

        ' Returns early while _comboChannels is Nothing, so the flag-raising code below only runs
        ' when there is something to select.
        iIdx = Array.IndexOf(_comboChannels, CurrentChannel)
        If iIdx < 0 OrElse iIdx > frmDmrChannel.cboDmrChannel_3000.Items.Count - 1 Then
            iIdx = -1
        End If

        _suppressComboEvents = True

        If iIdx < 0 Then
            frmDmrChannel.cboDmrChannel_3000.SelectedIndex = -1
        Else
            frmDmrChannel.cboDmrChannel_3000.SelectedIndex = iIdx
        End If

        _suppressComboEvents = False
        Return True

EH:
        _suppressComboEvents = False
        ShowErr("modDmrChannelFace->DmrChannelFace_ChSelSync  261001_090944")
        Return False
    End Function

    ''' <summary>
    ''' Updates only the list row whose header number equals iChNo. Returns False when there is no
    ''' such row, so callers can fall back to RefreshChannelList.
    ''' </summary>
    Friend Function RefreshChannelRow(ByVal iChNo As Integer) As Boolean
        Dim iRowGrid As Integer
        On Error GoTo EH

        If iChNo < 1 Then
            Return False
        End If

        If frmDmrChannel.dgvDmrChannel_0000.Rows.Count < 1 Then
            Return False
        End If

        Dim sTag As String
        For iRowGrid = 0 To frmDmrChannel.dgvDmrChannel_0000.Rows.Count - 1
            sTag = CStr(frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).HeaderCell.Value)
            If IsNumeric(sTag) = False Then
                Continue For
            End If

            If CInt(Val(sTag)) <> iChNo Then
                Continue For
            End If

            frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(0).Value = GetChannelName(iChNo)
            If IsDigitalChannel(iChNo) = True Then
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(1).Value = mstrSoftFace(3504)
            Else
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(1).Value = mstrSoftFace(3505)
            End If

            frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(2).Value = GetChannelFrequency(iChNo, False)
            frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(3).Value = GetChannelFrequency(iChNo, True)

            Dim iCol As Integer
            ' Bounded by both _listColumnCount and the grid's column count in case the two differ.
            For iCol = 4 To Math.Min(_listColumnCount - 1, frmDmrChannel.dgvDmrChannel_0000.Columns.Count - 1)
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(iCol).Value = GetValueForChannel(_listColumnRows(iCol), iChNo)
            Next iCol

            ApplyChannelRowColors(iRowGrid, iChNo)

            Return True
        Next

        Return False

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ListRowRefresh  261001_090945")
        Return False

    End Function

    ''' <summary>
    ''' Rewrites one picker item after a rename, in the same text format FillChannelCombo uses.
    ''' </summary>
    Friend Function RefreshChannelComboItem(ByVal iChNo As Integer) As Boolean
        Dim iIdx As Integer
        On Error GoTo EH

        If IsFaceEnabled = False Then
            Return False
        End If

        If _comboChannels Is Nothing OrElse frmDmrChannel.cboDmrChannel_3000 Is Nothing Then
            Return False
        End If
        iIdx = Array.IndexOf(_comboChannels, iChNo)
        If iIdx < 0 OrElse iIdx > frmDmrChannel.cboDmrChannel_3000.Items.Count - 1 Then
            Return False
        End If

        _suppressComboEvents = True
        If ObjectMode = DmrChannelModule.DMROBJ_VFO Then
            frmDmrChannel.cboDmrChannel_3000.Items(iIdx) = mstrSoftFace(3660) & " " & CStr(iChNo) & " " & GetChannelName(iChNo)
        Else
            frmDmrChannel.cboDmrChannel_3000.Items(iIdx) = CStr(iChNo) & " " & GetChannelName(iChNo)
        End If
        _suppressComboEvents = False

        Return True

EH:
        _suppressComboEvents = False
        Return False
    End Function

    ''' <summary>
    ''' Common path for user navigation: discards any open editor without writing, makes the channel
    ''' current, selects its list row, syncs the picker and shows a hint. Empty slots are refused.
    ''' </summary>
    Friend Function PickChannel(ByVal iChNo As Integer) As Boolean
        On Error GoTo EH

        If iChNo < 1 Then
            Return False
        End If

        If IsChannelEmpty(iChNo) = True Then
            Return False
        End If

        ExitEditMode(False)

        SelectChannel(iChNo)

        SelectChannelRow(iChNo)

        SyncChannelCombo()
        ShowHint(String.Format(mstrSoftFace(3654), iChNo, GetChannelName(iChNo)))
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ChSelPick  261001_090946")
        Return False
    End Function

    Friend Function OnChannelComboChanged() As Boolean
        On Error GoTo EH

        Dim iIdx As Integer
        Dim iChNo As Integer

        If _suppressComboEvents = True Then
            Return False
        End If

        If _comboChannels Is Nothing Then
            Return False
        End If

        iIdx = frmDmrChannel.cboDmrChannel_3000.SelectedIndex
        If iIdx < 0 OrElse iIdx > _comboChannels.Length - 1 Then
            Return False
        End If

        iChNo = _comboChannels(iIdx)
        ' Re-selecting the current channel does nothing.
        If iChNo = CurrentChannel Then
            Return False
        End If

        Return PickChannel(iChNo)

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ChSelChanged  261001_090947")
        Return False
    End Function

    ''' <summary>
    ''' A positive delta (wheel up) moves to the previous picker item and a negative delta to the
    ''' next one. At either end a hint is shown and nothing changes. When the current channel is not
    ''' in the picker, index 0 is the base, so wheel down picks the second item.
    ''' </summary>
    Friend Function SwitchChannelByWheel(ByVal iDelta As Integer) As Boolean  '上一个/下一个
        Dim iIdx As Integer
        Dim iCur As Integer
        On Error GoTo EH

        If _comboChannels Is Nothing Then
            Return False
        End If

        If _comboChannels.Length < 1 Then
            Return False
        End If

        iCur = Array.IndexOf(_comboChannels, CurrentChannel)
        If iCur < 0 Then
            iCur = 0
        End If

        If iDelta > 0 Then
            iIdx = iCur - 1
        Else
            iIdx = iCur + 1
        End If

        If iIdx < 0 Then
            ShowHint(mstrSoftFace(3655))
            Return False
        End If

        If iIdx > _comboChannels.Length - 1 Then
            ShowHint(mstrSoftFace(3656))
            Return False
        End If

        Return PickChannel(_comboChannels(iIdx))

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_WheelSwitch  261001_090948")
        Return False
    End Function
#End Region

#Region "2.6 ParamEdit"
    ''' <summary>
    ''' Rewrites every parameter row from the current record: header number (grid row + 1), value
    ''' text, checkbox state and value colour. The value is assigned only when it changed, which
    ''' avoids needless repaints.
    ''' </summary>
    Friend Function RefreshParamGrid() As Boolean
        On Error GoTo EH

        Dim iRowGrid As Integer
        Dim iRow As Integer
        Dim strVal As String

        If _isFaceBuilt = False Then
            Return False
        End If

        For iRowGrid = 0 To _gridRowCount - 1
            If frmDmrChannel.dgvDmrChannel_0001.Rows.Count > iRowGrid Then
                iRow = GetParamIndex(iRowGrid)
                If iRow >= 0 Then
                    ' Uses the current layout's tint, so digital and analog tables look different.
                    ColorRow(frmDmrChannel.dgvDmrChannel_0001, iRowGrid, iRowGrid + 1)

                    strVal = GetParamValue(iRow)
                    If CStr(frmDmrChannel.dgvDmrChannel_0001.Rows(iRowGrid).Cells(1).Value) <> strVal Then
                        frmDmrChannel.dgvDmrChannel_0001.Rows(iRowGrid).Cells(1).Value = strVal
                    End If

                    frmDmrChannel.dgvDmrChannel_0001.Rows(iRowGrid).Cells(2).Value = IsParamEnabled(_paramCodes(iRow))

                    ApplyParamValueColor(iRow)
                End If
            End If
        Next iRowGrid

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ShowParam  261001_090949")
        Return False
    End Function

    ''' <summary>
    ''' Choice-type values are coloured by their choice index, so equal values share a colour, and
    ''' all others are black. iRow is also used as the grid row, which holds because BuildParamRows
    ''' maps rows one-to-one.
    ''' </summary>
    Friend Function ApplyParamValueColor(ByVal iRow As Integer) As Boolean
        Dim thecolor As Color
        On Error GoTo EH

        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return False
        End If

        If frmDmrChannel.dgvDmrChannel_0001.Rows.Count <= iRow Then
            Return False
        End If

        Select Case _paramTypes(iRow)
            Case DMRCHF_TYP_ENUM, DMRCHF_TYP_ENUMBIT, DMRCHF_TYP_BIT
                thecolor = GetValueColor(GetParamValueIndex(iRow))
            Case Else
                thecolor = Color.FromArgb(&HFF, 0, 0, 0)
        End Select

        If frmDmrChannel.dgvDmrChannel_0001.Rows(iRow).Cells(1).Style.ForeColor.ToArgb() <> thecolor.ToArgb() Then
            frmDmrChannel.dgvDmrChannel_0001.Rows(iRow).Cells(1).Style.ForeColor = thecolor
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ValColorApply  261001_090950")
        Return False
    End Function

    ''' <summary>
    ''' Index of the current value among the row's choices. BIT rows give 1 for 'on' and 0
    ''' otherwise, and a value with no match gives 0.
    ''' </summary>
    Private Function GetParamValueIndex(ByVal iRow As Integer) As Integer
        On Error GoTo EH
        Dim iType As Integer
        Dim iVal As String
        iType = _paramTypes(iRow)
        iVal = GetParamValue(iRow)
        If iType = DMRCHF_TYP_BIT Then
            If iVal = mstrSoftFace(3507) Then
                Return 1
            Else
                Return 0
            End If
        End If

        Dim strK As String = _paramEnums(iRow)
        If strK = "" Then
            Return 0
        End If

        Dim i As Integer
        For i = 0 To UBound(Split(strK, "|", , CompareMethod.Text), 1)
            If Split(strK, "|", , CompareMethod.Text)(i) = iVal Then
                Return i
            End If
        Next i

        Return 0

EH:
        Return 0
    End Function

    ''' <summary>
    ''' Eight colours cycled by index mod 8; for example, index 9 gets the second colour.
    ''' </summary>
    Private Function GetValueColor(ByVal iIdx As Integer) As Color
        Select Case iIdx Mod 8
            Case 0
                Return Color.FromArgb(&HFF, &HC0, 0, 0) '红
            Case 1
                Return Color.FromArgb(&HFF, 0, &H50, &HC8) '蓝
            Case 2
                Return Color.FromArgb(&HFF, 0, &H80, 0) '绿
            Case 3
                Return Color.FromArgb(&HFF, &HC8, &H60, 0) '橙
            Case 4
                Return Color.FromArgb(&HFF, &H80, 0, &HA0) '紫
            Case 5
                Return Color.FromArgb(&HFF, 0, &H80, &H80)
            Case 6
                Return Color.FromArgb(&HFF, &H80, &H60, 0)
            Case 7
                Return Color.FromArgb(&HFF, &HB0, 0, &H60)
            Case Else
                Return Color.Black
        End Select
    End Function

    ''' <summary>
    ''' Same rule as GetParamValueIndex, applied to channel iChNo through GetValueForChannel.
    ''' </summary>
    Private Function GetChannelValueIndex(ByVal iRow As Integer, ByVal iChNo As Integer) As Integer
        On Error GoTo EH

        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return 0
        End If

        Dim iType As Integer
        Dim iVal As String
        iType = _paramTypes(iRow)
        iVal = GetValueForChannel(iRow, iChNo)
        If iType = DMRCHF_TYP_BIT Then
            If iVal = mstrSoftFace(3507) Then
                Return 1
            Else
                Return 0
            End If
        End If

        Dim strK As String = _paramEnums(iRow)
        If strK = "" Then
            Return 0
        End If

        Dim i As Integer
        For i = 0 To UBound(Split(strK, "|", , CompareMethod.Text), 1)
            If Split(strK, "|", , CompareMethod.Text)(i) = iVal Then
                Return i
            End If
        Next i

        Return 0
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ValIdxOf  261001_090951")
        Return 0
    End Function

    ''' <summary>
    ''' Colours the cells of one list row: the extra parameter columns, and the type column through
    ''' code 3's row, by value index; all other cells are black.
    ''' </summary>
    Private Function ApplyChannelRowColors(ByVal iRowGrid As Integer, ByVal iChNo As Integer) As Boolean
        Dim iType As Integer
        Dim iCol As Integer
        Dim iGridChIdx As Integer
        On Error GoTo EH

        If iRowGrid < 0 OrElse iRowGrid >= frmDmrChannel.dgvDmrChannel_0000.Rows.Count Then
            Return False
        End If

        For iCol = 0 To frmDmrChannel.dgvDmrChannel_0000.Columns.Count - 1
            iGridChIdx = -1
            If iCol >= 4 Then
                iGridChIdx = _listColumnRows(iCol)
            ElseIf iCol = 1 Then
                ' Column 1 shows the type, so it is coloured as parameter code 3.
                iGridChIdx = FindRowByCode(3)
            End If

            If iGridChIdx >= 0 Then
                iType = _paramTypes(iGridChIdx)

                Select Case iType
                    Case DMRCHF_TYP_ENUM, DMRCHF_TYP_ENUMBIT, DMRCHF_TYP_BIT
                        frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(iCol).Style.ForeColor = GetValueColor(GetChannelValueIndex(iGridChIdx, iChNo))
                    Case Else
                        frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(iCol).Style.ForeColor = Color.FromArgb(&HFF, 0, 0, 0)
                End Select
            Else
                frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(iCol).Style.ForeColor = Color.FromArgb(&HFF, 0, 0, 0)
            End If
        Next iCol

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ListColorApply  261001_090952")
        Return False
    End Function

    ''' <summary>
    ''' Shows one line of help in lblDmrChannel_1000, starting at iLeft (by default the parameter
    ''' grid's left) and stretched to the right edge. Empty text hides the label. Repeating the same
    ''' text at the same place returns without touching the label, which matters because
    ''' OnGridMouseMove calls this on every move.
    ''' </summary>
    Friend Function ShowHint(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        On Error GoTo EH
        Dim iX As Integer

        If strText = "" Then
            If _hintShown = False Then
                Return True
            End If
            frmDmrChannel.lblDmrChannel_1000.Text = ""
            frmDmrChannel.lblDmrChannel_1000.Visible = False
            _hintText = ""
            _hintLeft = -999
            _hintShown = False

            Return True
        End If

        If iLeft < 0 Then
            iX = frmDmrChannel.dgvDmrChannel_0001.Left
        Else
            iX = iLeft
        End If

        ' The left edge is kept between 8 and the client width minus 208. For example, client
        ' width 800 with iLeft 700 gives 592.
        iX = Math.Max(8, Math.Min(iX, frmDmrChannel.ClientSize.Width - 8 - DMRCHF_DGV1_W_MIN))

        If iX < 8 Then
            iX = 8
        End If

        If strText = _hintText AndAlso iX = _hintLeft AndAlso _hintShown = True Then
            Return True
        End If

        frmDmrChannel.lblDmrChannel_1000.AutoSize = False
        frmDmrChannel.lblDmrChannel_1000.TextAlign = ContentAlignment.MiddleLeft
        frmDmrChannel.lblDmrChannel_1000.Left = iX
        frmDmrChannel.lblDmrChannel_1000.Width = Math.Max(16, frmDmrChannel.ClientSize.Width - 8 - iX)
        frmDmrChannel.lblDmrChannel_1000.Text = strText
        frmDmrChannel.lblDmrChannel_1000.Visible = True

        _hintText = strText
        _hintLeft = iX
        _hintShown = True

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_HintText  261001_090953")
        Return False
    End Function

    ''' <summary>
    ''' INI flag: '1' means tones are typed. GetComboItems then returns no list for TONE rows, so
    ''' BeginEdit opens the text box.
    ''' </summary>
    Friend Function GetCtdcsEditMode() As Integer
        On Error GoTo EH
        If Trim(ReadIni("DMR_Channel", "Dmr_Ctdcs_EditMode")) = "1" Then
            Return 1
        Else
            Return 0
        End If

EH:
        Return 0
    End Function

    Private Function GetCodeEditTip() As String
        If GetCtdcsEditMode() = 1 Then
            Return mstrSoftFace(3521)
        Else
            Return mstrSoftFace(3522)
        End If
    End Function

    ''' <summary>
    ''' Long help text per code. Codes 24–31 and 125–127 return empty, so ShowHintForItem falls back
    ''' to the row name for them.
    ''' </summary>
    Friend Function GetParamLabel(ByVal iCode As Integer) As String
        Select Case iCode
            Case 0
                Return mstrSoftFace(3523)
            Case 1
                Return mstrSoftFace(3524)
            Case 2
                Return mstrSoftFace(3525)
            Case 3
                Return mstrSoftFace(3526)
            Case 4
                Return mstrSoftFace(3527)
            Case 5
                Return mstrSoftFace(3528)
            Case 6
                Return mstrSoftFace(3529)
            Case 7
                Return mstrSoftFace(3530)
            Case 8
                Return mstrSoftFace(3531)
            Case 9
                Return mstrSoftFace(3532)
            Case 10
                Return mstrSoftFace(3533)
            Case 11
                Return mstrSoftFace(3534)
            Case 12
                Return mstrSoftFace(3535)
            Case 13
                Return mstrSoftFace(3536)
            Case 14
                Return mstrSoftFace(3537)
            Case 15
                Return mstrSoftFace(3538)
            Case 16
                Return mstrSoftFace(3539)
            Case 17
                Return mstrSoftFace(3540)
            Case 18
                Return mstrSoftFace(3541)
            Case 19
                Return mstrSoftFace(3542)
            Case 20
                Return mstrSoftFace(3543)
            Case 21
                Return mstrSoftFace(3544)
            Case 22
                Return mstrSoftFace(3545)
            Case 23
                Return mstrSoftFace(3546)
            Case 100
                Return mstrSoftFace(3547)
            Case 101
                Return mstrSoftFace(3548)
            Case 102
                Return mstrSoftFace(3549)
            Case 103
                Return mstrSoftFace(3550)
            Case 104
                Return mstrSoftFace(3551)
            Case 105
                Return mstrSoftFace(3552)
            Case 106
                Return mstrSoftFace(3553)
            Case 107
                Return mstrSoftFace(3554)
            Case 108
                Return mstrSoftFace(3555)
            Case 109
                Return mstrSoftFace(3556)
            Case 110
                Return mstrSoftFace(3557)
            Case 111
                Return mstrSoftFace(3558)
            Case 112
                Return mstrSoftFace(3559)
            Case 113
                Return mstrSoftFace(3560)
            Case 114
                Return mstrSoftFace(3561)
            Case 115
                Return mstrSoftFace(3562)
            Case 116
                Return mstrSoftFace(3563)
            Case 117
                Return mstrSoftFace(3564)
            Case 118
                Return mstrSoftFace(3565)
            Case 119
                Return mstrSoftFace(3566)
            Case 120
                Return mstrSoftFace(3567) & GetCodeEditTip()
            Case 121
                Return mstrSoftFace(3568) & GetCodeEditTip()
            Case 122
                Return mstrSoftFace(3569)
            Case 123
                Return mstrSoftFace(3570)
            Case 124
                Return mstrSoftFace(3571)
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Hint text for the position under the mouse; iCol &lt; 0 means a row header. In the parameter
    ''' grid the name column shows that parameter's help. In the list, the fixed columns have fixed
    ''' texts and colP&lt;code&gt; columns show the help for that code.
    ''' </summary>
    Private Function GetCellHint(ByVal dgv As DataGridView, ByVal iCol As Integer, ByVal iRow As Integer) As String
        Dim strCaption As String
        On Error GoTo EH

        If iCol < 0 Then
            If dgv Is frmDmrChannel.dgvDmrChannel_0000 Then
                Return mstrSoftFace(3572)
            Else
                Return mstrSoftFace(3573)
            End If
        End If

        strCaption = dgv.Columns(iCol).Name
        If dgv Is frmDmrChannel.dgvDmrChannel_0001 Then
            Select Case strCaption
                Case "colName"
                    If iRow >= 0 AndAlso iRow <= _gridRowCount - 1 Then
                        Return GetParamLabel(_paramCodes(GetParamIndex(iRow)))
                    End If
                    Return mstrSoftFace(3574)
                Case "colVal"
                    Return mstrSoftFace(3575)
                Case Else
                    Return mstrSoftFace(3576)
            End Select
        Else
            Select Case strCaption
                Case "colName"
                    Return mstrSoftFace(3577)
                Case "colType"
                    Return mstrSoftFace(3578)
                Case "colRx"
                    Return mstrSoftFace(3579)
                Case "colTx"
                    Return mstrSoftFace(3580)
                Case Else
                    If Mid(strCaption, 1, 4) = "colP" Then
                        Return GetParamLabel(CInt(Val(Mid(strCaption, 5))))
                    Else
                        Return ""
                    End If
            End Select
        End If

EH:
        Return ""
    End Function

    ''' <summary>
    ''' Hit-tests the mouse position and shows the matching hint under the hovered column. Header
    ''' hits pass row -1, so the generic header text is used.
    ''' </summary>
    Friend Sub OnGridMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strTxt As String
        On Error GoTo EH

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim ht As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        Select Case ht.Type
            Case DataGridViewHitTestType.ColumnHeader, DataGridViewHitTestType.RowHeader
                strTxt = GetCellHint(dgv, ht.ColumnIndex, -1)
            Case DataGridViewHitTestType.Cell
                strTxt = GetCellHint(dgv, ht.ColumnIndex, ht.RowIndex)
            Case Else
                strTxt = ""
        End Select

        If strTxt = "" Then
            ShowHint("")
        Else
            ShowHint(strTxt, GetColumnLeft(dgv, ht.ColumnIndex))
        End If

        Return

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_GridMouseMove  261001_090954")
    End Sub

    ''' <summary>
    ''' Keeps the hint while an editor is open, so hints for drop-down items stay visible.
    ''' </summary>
    Friend Sub OnGridMouseLeave()
        On Error GoTo EH

        If frmDmrChannel.cboDmrChannel_1000.Visible = True OrElse frmDmrChannel.txtDmrChannel_1000.Visible = True Then
            Return
        End If

        ShowHint("")
        Return

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_GridMouseLeave  261001_090955")
    End Sub

    ''' <summary>
    ''' Gets the native list window of a combo. The struct's Size must be set before GetComboBoxInfo
    ''' is called.
    ''' </summary>
    Friend Function GetComboListHandle(ByVal cbo As ComboBox) As IntPtr
        Dim cbi As ComboBoxInfo

        On Error GoTo EH

        cbi.Size = Marshal.SizeOf(GetType(ComboBoxInfo))
        If DMRCGetComboBoxInfo(cbo.Handle, cbi) = False Then
            Return IntPtr.Zero
        End If

        Return cbi.ListHandle

EH:
        Return IntPtr.Zero
    End Function

    ''' <summary>
    ''' Turns a mouse Y in list coordinates into an item index: top index + Y \ item height. For
    ''' example, top 10, height 16 and Y 40 give item 12.
    ''' </summary>
    Friend Sub HoverDropItem(ByVal hWndList As IntPtr, ByVal iMouseY As Integer)
        Dim iItemH As Integer

        On Error GoTo EH

        iItemH = DMRCSendMsg(hWndList.ToInt32, DMRC_LB_GETITEMHEIGHT, 0, 0)
        If iItemH <= 0 Then
            Return
        End If

        ShowHintForItem(DMRCSendMsg(hWndList.ToInt32, DMRC_LB_GETTOPINDEX, 0, 0) + iMouseY \ iItemH)
        Return

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DropItemHover  261001_090956")
    End Sub

    ''' <summary>
    ''' Shows which choice of the open editor combo is under the pointer, prefixed with the edited
    ''' parameter's help or its name and aligned with the combo.
    ''' </summary>
    Friend Function ShowHintForItem(ByVal iItem As Integer) As Boolean
        Dim iRow As Integer
        Dim strName As String

        On Error GoTo EH

        iRow = _editRow
        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return False
        End If

        If iItem < 0 OrElse iItem > frmDmrChannel.cboDmrChannel_1000.Items.Count - 1 Then
            Return False
        End If

        strName = GetParamLabel(_paramCodes(iRow))
        If strName = "" Then
            strName = _paramNames(iRow)
        End If

        ShowHint(strName & String.Format(mstrSoftFace(3581), frmDmrChannel.cboDmrChannel_1000.Items(iItem)), frmDmrChannel.cboDmrChannel_1000.Left)

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_HintByItem  261001_090957")
        Return False
    End Function

    ''' <summary>
    ''' Registers the hover filter once; later calls find the field already set and return.
    ''' </summary>
    Friend Function EnsureHoverFilter() As Boolean

        If _hoverFilter Is Nothing = False Then
            Return True
        End If

        _hoverFilter = New DroppedComboHoverFilter

        Application.AddMessageFilter(_hoverFilter)

        Return True

    End Function

    Friend Function EnsureClickFilter() As Boolean
        If _clickFilter Is Nothing = False Then
            Return True
        End If

        _clickFilter = New MouseWheelMessageFilter

        Application.AddMessageFilter(_clickFilter)
        Return True
    End Function

    ''' <summary>
    ''' Returns the WinForms control under the cursor, or Nothing when no window is found or the
    ''' window is not a WinForms control.
    ''' </summary>
    Friend Function GetControlUnderCursor() As Control
        On Error GoTo EH

        Dim ptCr As NativePoint

        ptCr.X = System.Windows.Forms.Cursor.Position.X
        ptCr.Y = System.Windows.Forms.Cursor.Position.Y

        Dim hwndCur As IntPtr
        hwndCur = DMRCWindowFromPoint(ptCr)
        If hwndCur = IntPtr.Zero Then
            Return Nothing
        End If

        Return [Control].FromHandle(hwndCur)

EH:
        Return Nothing
    End Function

    ''' <summary>
    ''' Decides whether a mouse event over control c belongs to this face. It is false when the face
    ''' is off or hidden, while editing, and over the numeric box or the zone and mode combos.
    ''' Otherwise, with a control it checks that the control is on the channel form; without one it
    ''' checks that the cursor is inside the form's client area.
    ''' </summary>
    Friend Function IsCursorInsideFace(ByVal c As Control) As Boolean
        If IsFaceEnabled = False Then
            Return False
        End If

        If frmDmrChannel.Visible = False Then
            Return False
        End If

        If _isEditing = True Then
            Return False
        End If

        If c Is Nothing = False Then
            If c Is frmDmrChannel.nudDmrChannel_0000 OrElse c Is frmDmrChannel.cboDmrChannel_2000 OrElse c Is frmDmrChannel.cboDmrChannel_4000 Then
                Return False
            End If
        End If

        If c Is Nothing = False Then
            Return c.FindForm Is My.Forms.m_frmDmrChannel
        Else
            Return frmDmrChannel.RectangleToScreen(frmDmrChannel.ClientRectangle).Contains(Cursor.Position)
        End If
    End Function
#End Region

#Region "2.7 Change Param Value"
    ''' <summary>
    ''' Moves the list's current cell to the first visible column of the row whose header number is
    ''' iChNo, scrolling only when that row is off screen. A visible column is searched for because
    ''' CurrentCell cannot be set to a hidden column.
    ''' </summary>
    Friend Function SelectChannelRow(ByVal iChNo As Integer) As Boolean
        Dim iRowGrid As Integer
        On Error GoTo EH
        Dim iColGrid As Integer
        Dim iColGridVis As Integer
        Dim s As String

        If iChNo < 1 Then
            Return False
        End If

        If frmDmrChannel.dgvDmrChannel_0000.Rows.Count < 1 Then
            Return False
        End If

        iColGridVis = -1
        For iColGrid = 0 To frmDmrChannel.dgvDmrChannel_0000.Columns.Count - 1
            If frmDmrChannel.dgvDmrChannel_0000.Columns(iColGrid).Visible = True Then
                iColGridVis = iColGrid
                Exit For
            End If
        Next iColGrid
        If iColGridVis < 0 Then
            Return False
        End If

        For iRowGrid = 0 To frmDmrChannel.dgvDmrChannel_0000.Rows.Count - 1
            s = CStr(frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).HeaderCell.Value)
            If IsNumeric(s) = False Then
                Continue For
            End If

            If CInt(Val(s)) = iChNo Then
                frmDmrChannel.dgvDmrChannel_0000.CurrentCell = frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).Cells(iColGridVis)
                If iRowGrid < frmDmrChannel.dgvDmrChannel_0000.FirstDisplayedScrollingRowIndex OrElse iRowGrid >= frmDmrChannel.dgvDmrChannel_0000.FirstDisplayedScrollingRowIndex + frmDmrChannel.dgvDmrChannel_0000.DisplayedRowCount(False) Then
                    ' Flagged so OnParamScroll does not treat this scroll as user scrolling.
                    _isScrolling = True
                    frmDmrChannel.dgvDmrChannel_0000.FirstDisplayedScrollingRowIndex = iRowGrid
                    _isScrolling = False
                End If

                Return True
            End If
        Next iRowGrid

        Return False

EH:
        _isScrolling = False
        ShowErr("modDmrChannelFace->DmrChannelFace_SelectChRow  261001_090958")
        Return False
    End Function

    ''' <summary>
    ''' Deletes every non-empty channel that passes the zone filter, so all channels when no zone is
    ''' selected. Numbers are collected first and deleted afterwards; each deleted channel is
    ''' removed from the zones, and the scan list module is told once. Returns how many were
    ''' deleted.
    ''' </summary>
    Friend Function DeleteAllChannels() As Integer
        Dim iNo As Integer
        Dim i As Integer
        Dim iChNos() As Integer

        ReDim iChNos(2048 - 1)

        On Error GoTo EH

        i = 0
        For iNo = 1 To DmrChannelModule.ChannelCount
            If DmrChannelModule.IsChannelEmpty(iNo) = False AndAlso IsInZone(iNo) = True Then
                iChNos(i) = iNo
                i = i + 1
            End If
        Next iNo

        Dim iRet As Integer = 0
        For iNo = 0 To i - 1

            If (DmrChannelModule.DeleteChannel(iChNos(iNo)) = True) Then
                DmrZoneList.CascadeRemoveChannel(iChNos(iNo))
                iRet = iRet + 1
            End If
        Next

        DmrScanListModule.OnChannelsChanged()

        Return iRet

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DelAllCh  261001_090959")
        Return 0
    End Function

    ''' <summary>
    ''' Searches channels only, whatever ObjectMode is; returns 0 when every channel is empty.
    ''' </summary>
    Friend Function FindFirstChannelNo() As Integer

        Dim i As Integer
        On Error GoTo EH

        For i = 1 To DmrChannelModule.ChannelCount
            If DmrChannelModule.IsChannelEmpty(i) = False Then
                Return i
            End If
        Next i

        Return 0
EH:
        ShowErr("modDmrChannelFace->DmrChannel_FirstChNo  261001_110651")
        Return 0
    End Function

    ''' <summary>
    ''' Fills iArr with the non-empty channels of the selected zone in zone order, or with all
    ''' non-empty channels in number order when no zone is selected. Only the first returned-count
    ''' entries are meaningful. A zone index past the last zone is clamped to the last zone, and the
    ''' zone selection in DmrZoneList changes as a side effect.
    ''' </summary>
    Friend Function GetChannelsInZone(ByRef iArr() As Integer) As Integer  '返回数量
        On Error GoTo EH
        Dim i As Integer
        Dim iCount As Integer
        Dim iChNo As Integer
        Dim iZoneNo As Integer

        ReDim iArr(DmrChannelModule.ChannelCount - 1)

        iCount = 0
        iZoneNo = ZoneIndex
        If iZoneNo < 1 OrElse DmrZoneList.ZoneCount < 1 Then
            For iChNo = 1 To DmrChannelModule.ChannelCount
                If DmrChannelModule.IsChannelEmpty(iChNo) = False Then
                    iArr(iCount) = iChNo
                    iCount = iCount + 1
                End If
            Next iChNo
            Return iCount
        End If
        If iZoneNo > DmrZoneList.ZoneCount Then
            iZoneNo = DmrZoneList.ZoneCount
        End If
        DmrZoneList.SelectZone(iZoneNo - 1)

        For i = 0 To DmrZoneList.SelectedMemberCount - 1
            iChNo = DmrZoneList.SelectedMembers(i)
            If iChNo >= 1 AndAlso iChNo <= DmrChannelModule.ChannelCount Then
                If DmrChannelModule.IsChannelEmpty(iChNo) = False Then
                    iArr(iCount) = iChNo
                    iCount = iCount + 1
                End If
            End If
        Next i

        Return iCount

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ListByZone  261001_110652")
        Return 0
    End Function
#End Region

#Region "3.1 订制ColEditor摆位"

    ''' <summary>
    ''' Places the editor over the value column of the parameter grid.
    ''' </summary>
    Private Function PlaceEditor(ByVal ctl As Control, ByVal iRow As Integer) As Boolean
        Return PlaceEditorAt(ctl, frmDmrChannel.dgvDmrChannel_0001, 1, iRow)
    End Function

    ''' <summary>
    ''' Places an overlay editor on a cell. It scrolls the row into view if needed, turns the cell
    ''' rectangle into form coordinates, insets it by 1 px, enforces at least 40x18, and keeps the
    ''' editor inside the grid. For example, a cell at (200,100) of 150x28 gives an editor at
    ''' (201,101) of 148x26.
    ''' </summary>
    Private Function PlaceEditorAt(ByVal ctl As Control, ByVal dgv As DataGridView, ByVal iCol As Integer, ByVal iRow As Integer) As Boolean
        On Error GoTo EH

        If dgv.Rows.Count > 0 Then
            If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse iRow >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False) Then
                _isScrolling = True
                dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
                _isScrolling = False
            End If
        End If

        Dim r0 As Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        Dim pt As Point = dgv.PointToScreen(r0.Location)
        pt = frmDmrChannel.PointToClient(pt)

        ctl.Location = New Point(pt.X + 1, pt.Y + 1)
        ctl.Width = Math.Max(40, r0.Width - 2)
        ctl.Height = Math.Max(18, r0.Height - 2)
        Dim iRight As Integer = dgv.Left + dgv.ClientSize.Width - 2
        Dim iBottom As Integer = dgv.Top + dgv.ClientSize.Height - 2
        If ctl.Left + ctl.Width > iRight Then
            ctl.Width = iRight - ctl.Left
        End If
        If ctl.Top + ctl.Height > iBottom Then
            ctl.Top = iBottom - ctl.Height
        End If

        Return True

EH:
        _isScrolling = False
        ShowErr("modDmrChannelFace->DmrChannelFace_PlaceEditor  261001_110653")
        Return False
    End Function
#End Region

#Region "3.2 ComboItems生成"

    ''' <summary>
    ''' Builds the '|' list for the editor combo, where empty means a text box is used. ENUM and
    ''' ENUMBIT use the row's own choices and BIT the shared on/off list; NUM lists 0..max when max
    ''' ≤ 16, so code 5 gives '0|1|...|15'. TONE puts one fixed entry before the gstrCtdcsItem_0
    ''' list unless typing is selected; REF puts a 'none' entry before the present records.
    ''' </summary>
    Private Function GetComboItems(ByVal iRow As Integer) As String
        Dim strList As String
        Dim iInd As Integer
        Dim strS As String
        On Error GoTo EH
        Dim iType As Integer = _paramTypes(iRow)
        Dim iMax As Integer = _paramMax(iRow)

        If iType = DMRCHF_TYP_ENUM OrElse iType = DMRCHF_TYP_ENUMBIT Then
            Return _paramEnums(iRow)
        End If

        If iType = DMRCHF_TYP_BIT Then
            Return mstrSoftFace(3461)
        End If
        '数值

        If iType = DMRCHF_TYP_NUM Then
            If iMax < 0 OrElse iMax > DMRCHF_NUM_COMBO_MAX Then
                Return ""
            End If

            strList = ""
            For iInd = 0 To iMax
                If iInd > 0 Then
                    strList = strList & "|"
                End If
                strList = strList & CStr(iInd)
            Next
            Return strList
        End If

        If iType = DMRCHF_TYP_TONE Then
            If GetCtdcsEditMode() = 1 Then
                Return ""
            End If
            strList = mstrSoftFace(746)
            For iInd = 0 To UBound(gstrCtdcsItem_0, 1)
                strList = strList & "|" & gstrCtdcsItem_0(iInd)
            Next iInd
            Return strList
        ElseIf iType = DMRCHF_TYP_SCPFRE Then
            ' The leading '|' makes the first item empty, which SetParamValue stores as &HFFFF.
            Return "|2700|2800|2900|3000|3100|3200|3300|3400"
        ElseIf iType = DMRCHF_TYP_REF Then
            strList = mstrSoftFace(3583)
            strS = BuildRefList(iMax)
            For iInd = 1 To UBound(Split(strS, "|", , CompareMethod.Text), 1)
                strList = strList & "|" & Split(strS, "|", , CompareMethod.Text)(iInd)
            Next iInd
            Return strList
        End If

        Return ""

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ComboItems  261001_110654")
        Return ""
    End Function
#End Region

#Region "3.3 ParamEditor"
    Friend Function GetRowIndex(ByVal iChNo As Integer) As Integer  ' 返回列表行号，失败-1
        Dim iRowGrid As Integer
        On Error GoTo EH

        For iRowGrid = 0 To frmDmrChannel.dgvDmrChannel_0000.Rows.Count - 1
            ' Val of a non-numeric header gives 0, which never matches a valid channel number.
            If CInt(Val(CStr(frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).HeaderCell.Value))) = iChNo Then
                Return iRowGrid
            End If
        Next iRowGrid

        Return -1

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_GetRowIndex")
        Return -1
    End Function

    ''' <summary>
    ''' After list rows change, picks the row at the same position, clamped into range. With an
    ''' empty list it clears CurrentChannel and blanks the parameter values.
    ''' </summary>
    Friend Function SelectRowNear(ByVal iRowGrid As Integer) As Boolean
        On Error GoTo EH

        If frmDmrChannel.dgvDmrChannel_0000.Rows.Count < 1 Then
            CurrentChannel = 0
            RefreshParamGrid()
            Return False
        End If

        If iRowGrid > frmDmrChannel.dgvDmrChannel_0000.Rows.Count - 1 Then
            iRowGrid = frmDmrChannel.dgvDmrChannel_0000.Rows.Count - 1
        End If
        If iRowGrid < 0 Then
            iRowGrid = 0
        End If

        Return PickChannel(CInt(Val(CStr(frmDmrChannel.dgvDmrChannel_0000.Rows(iRowGrid).HeaderCell.Value))))

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_SelectRowNear")
        Return False
    End Function

    Private Sub ResetClickState()
        _clickGrid = Nothing
        _clickRow = -1
        _clickCol = -1
        _clickChannel = 0
        Return
    End Sub

    ''' <summary>
    ''' Keeps click tracking only while the current cell stays in the same grid and row; moving
    ''' anywhere else forgets it, so the next click there counts as a first click.
    ''' </summary>
    Friend Function OnCurrentCellChanged(ByVal dgv As DataGridView, ByVal iRow As Integer) As Boolean
        On Error GoTo EH

        If _clickGrid Is dgv AndAlso iRow = _clickRow Then
            Return True
        End If

        ResetClickState()
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CurCellChanged  261001_110655")
        Return False
    End Function

    ''' <summary>
    ''' True when the previous click was on the same grid and row and the current channel has not
    ''' changed since; the click is recorded either way. The column is recorded but not compared, so
    ''' a second click anywhere on the row counts.
    ''' </summary>
    Friend Function IsRepeatClick(ByVal dgv As DataGridView, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean

        On Error GoTo EH

        Dim bEditStatus As Boolean

        bEditStatus = (_clickGrid Is dgv AndAlso iRow = _clickRow AndAlso _clickChannel = CurrentChannel)

        _clickGrid = dgv
        _clickRow = iRow
        _clickCol = iCol
        _clickChannel = CurrentChannel

        Return bEditStatus

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ClickIsEdit  261001_110656")
        Return False
    End Function

    Friend Function IsRowEditable(ByVal iRow As Integer) As Boolean
        On Error GoTo EH

        If iRow < 0 OrElse iRow > RowCount - 1 Then
            Return False
        End If

        Dim iType As Integer = _paramTypes(iRow)
        ' Only choice-like types qualify; TEXT, NUM, MEASCODE and SPECODE rows return False.
        Return (iType = DMRCHF_TYP_ENUM OrElse iType = DMRCHF_TYP_REF OrElse iType = DMRCHF_TYP_TONE OrElse iType = DMRCHF_TYP_SCPFRE OrElse iType = DMRCHF_TYP_ENUMBIT OrElse iType = DMRCHF_TYP_BIT)

EH:
        Return False
    End Function

    Friend Function IsGridRowEditable(ByVal iGridRow As Integer) As Boolean
        On Error GoTo EH

        Return IsRowEditable(GetParamIndex(iGridRow))

EH:
        Return False
    End Function

    ''' <summary>
    ''' Decides through the column's parameter code. The name column maps to no code, so it is not
    ''' editable this way.
    ''' </summary>
    Friend Function IsColumnEditable(ByVal dgv As DataGridView, ByVal iCol As Integer) As Boolean
        On Error GoTo EH
        Dim iCode As Integer
        Dim iRow As Integer

        iCode = GetParamCodeForColumn(dgv, iCol)
        If iCode < 0 Then
            Return False
        End If

        iRow = FindRowByCode(iCode)

        If iRow < 0 Then
            Return False
        End If

        Return IsRowEditable(iRow)
EH:
        Return False
    End Function

    ''' <summary>
    ''' Opens an overlay editor for parameter grid row iGridRow, or over a list cell when dgvAt is
    ''' given. With choices it shows a DropDownList combo already dropped down, preselecting the
    ''' current value or, for REF rows with no match, the first item. Otherwise it shows a text box
    ''' preloaded with the value and fully selected.
    ''' </summary>
    Friend Function BeginEdit(ByVal iGridRow As Integer, Optional ByVal dgvAt As DataGridView = Nothing, Optional ByVal iColAt As Integer = 0, Optional ByVal iRowAt As Integer = 0) As Integer  ' 0 输入继续 9 输入结束
        Dim iType As Integer
        Dim iR As Integer
        Dim iCode As Integer
        Dim iComboItems As String
        Dim i As Integer
        On Error GoTo EH

        _isBeginningEdit = True

        iR = GetParamIndex(iGridRow)
        If iR < 0 Then
            _isBeginningEdit = False
            Return 9
        End If

        iType = _paramTypes(iR)
        iCode = _paramCodes(iR)

        ' Passing True only clears the previous row and header highlight; which editor control is
        ' visible is set below.
        ExitEditMode(True)

        _editKind = 0
        _editRow = iR

        If dgvAt Is Nothing Then
            HighlightColumnHeader(frmDmrChannel.dgvDmrChannel_0001, 1, "1")
        Else
            HighlightColumnHeader(dgvAt, iColAt, "0")
        End If

        iComboItems = GetComboItems(iR)
        If iComboItems <> "" Then
            Dim strCur As String

            frmDmrChannel.cboDmrChannel_1000.Items.Clear()
            For i = 0 To UBound(Split(iComboItems, "|", , CompareMethod.Text), 1)
                frmDmrChannel.cboDmrChannel_1000.Items.Add(Split(iComboItems, "|", , CompareMethod.Text)(i))
            Next
            strCur = GetParamValue(iR)
            With frmDmrChannel.cboDmrChannel_1000
                .DropDownStyle = ComboBoxStyle.DropDownList
                .SelectedIndex = -1
                If .Items.Contains(strCur) = True Then
                    .SelectedItem = strCur
                ElseIf iType = DMRCHF_TYP_REF Then
                    .SelectedIndex = 0
                End If

                If dgvAt Is Nothing Then
                    PlaceEditor(frmDmrChannel.cboDmrChannel_1000, iGridRow)
                Else
                    PlaceEditorAt(frmDmrChannel.cboDmrChannel_1000, dgvAt, iColAt, iRowAt)
                End If

                ' The drop-down is made as wide as the cell-sized combo.
                .DropDownWidth = .Width
                .Visible = True
                frmDmrChannel.txtDmrChannel_1000.Visible = False
                .BringToFront()
                .Focus()
                .DroppedDown = True
            End With

            _isEditing = True
            _isBeginningEdit = False

            Return 0
        End If

        If iCode = 0 Then
            frmDmrChannel.txtDmrChannel_1000.Text = GetChannelName(CurrentChannel)
        ElseIf iCode = 1 Then
            frmDmrChannel.txtDmrChannel_1000.Text = GetChannelFrequency(CurrentChannel, False)
        ElseIf iCode = 2 Then
            frmDmrChannel.txtDmrChannel_1000.Text = GetChannelFrequency(CurrentChannel, True)
        ElseIf iCode = 15 Then
            ' TOT is loaded as the raw 16-bit number read from its two bytes.
            frmDmrChannel.txtDmrChannel_1000.Text = CStr(gbytMcuFlash(ResolveSlot(CurrentChannel) + DmrChannelModule.DMRCH_OFF_TOT) + gbytMcuFlash(ResolveSlot(CurrentChannel) + DmrChannelModule.DMRCH_OFF_TOT + 1) * 256)
        Else
            frmDmrChannel.txtDmrChannel_1000.Text = GetParamValue(iR)
        End If

        If dgvAt Is Nothing Then
            PlaceEditor(frmDmrChannel.txtDmrChannel_1000, iGridRow)
        Else
            PlaceEditorAt(frmDmrChannel.txtDmrChannel_1000, dgvAt, iColAt, iRowAt)
        End If

        frmDmrChannel.txtDmrChannel_1000.Visible = True
        frmDmrChannel.cboDmrChannel_1000.Visible = False
        frmDmrChannel.txtDmrChannel_1000.BringToFront()
        frmDmrChannel.txtDmrChannel_1000.Focus()
        frmDmrChannel.txtDmrChannel_1000.SelectAll()

        _isEditing = True
        _isBeginningEdit = False

        Return 0

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_BeginEdit  261001_110657")
        _isBeginningEdit = False
        Return 9
    End Function

    ''' <summary>
    ''' Default name is the text prefix, a space and the number; empty for numbers below 1.
    ''' </summary>
    Friend Function GetDefaultChannelName(ByVal iChNo As Integer) As String
        On Error GoTo EH

        If iChNo < 1 Then
            Return ""
        End If

        Return mstrSoftFace(3414) & " " & CStr(iChNo)

EH:
        Return ""
    End Function

    Friend Function SetDefaultChannelName(ByVal iChNo As Integer) As Boolean
        Dim strName As String
        On Error GoTo EH

        strName = GetDefaultChannelName(iChNo)
        If strName = "" Then
            Return False
        End If

        strName = CutToWidth(CleanText(strName), 128)
        SetChannelName(iChNo, strName)
        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_SetDefName  261001_110658")
        Return False
    End Function

    ''' <summary>
    ''' Returns -1 when the code is not in the layout currently built, for example an analog code
    ''' while the digital table is built.
    ''' </summary>
    Friend Function FindRowByCode(ByVal iCode As Integer) As Integer
        Dim i As Integer
        For i = 0 To RowCount - 1
            If _paramCodes(i) = iCode Then
                Return i
            End If
        Next i
        Return -1
    End Function

    ''' <summary>
    ''' Reverse of the naming in BuildChannelColumns: colType, colRx and colTx give codes 3, 1 and
    ''' 2, and colP&lt;code&gt; gives its code. colName and unknown names give -1.
    ''' </summary>
    Friend Function GetParamCodeForColumn(ByVal dgv As DataGridView, ByVal iCol As Integer) As Integer
        On Error GoTo EH
        Dim strColName As String

        If iCol < 0 OrElse iCol > dgv.Columns.Count - 1 Then
            Return -1
        End If

        strColName = dgv.Columns(iCol).Name

        Select Case strColName
            Case "colType"
                Return 3
            Case "colRx"
                Return 1
            Case "colTx"
                Return 2
            Case Else
                If Mid(strColName, 1, 4) <> "colP" Then
                    Return -1
                Else
                    Return CInt(Val(Mid(strColName, 5)))
                End If
        End Select

EH:
        Return -1
    End Function

    ''' <summary>
    ''' Editing from a list cell: makes iChNo current without rebuilding the table, finds iCode's
    ''' row in the current layout, and opens the editor over that cell. Returns 9 with a hint when
    ''' the code is not in this layout.
    ''' </summary>
    Friend Function BeginEditParam(ByVal iChNo As Integer, ByVal iCode As Integer, ByVal dgvAt As DataGridView, ByVal iColAt As Integer, ByVal iRowAt As Integer) As Integer
        Dim iR As Integer
        Dim sX As Integer
        On Error GoTo EH

        If iChNo < 1 OrElse dgvAt Is Nothing Then
            Return 9
        End If

        CurrentChannel = iChNo
        iR = FindRowByCode(iCode)
        If iR < 0 Then
            ShowHint(mstrSoftFace(3584))
            Return 9
        End If

        sX = FindGridRow(iR)
        If sX < 0 Then
            ' Falls back to the parameter row itself as the grid row.
            sX = iR
        End If

        Return BeginEdit(sX, dgvAt, iColAt, iRowAt)

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_BeginEditParam  261001_110659")
        Return 9
    End Function

    ''' <summary>
    ''' Opens the text box over the name cell of list row iRow for channel iChNo. _editKind 1 makes
    ''' CommitEdit write it as the channel name.
    ''' </summary>
    Friend Function BeginEditChannelName(ByVal iRow As Integer, ByVal iChNo As Integer) As Integer
        On Error GoTo EH

        _isBeginningEdit = True

        If iRow < 0 OrElse iChNo < 1 Then
            _isBeginningEdit = False
            Return 9
        End If

        ExitEditMode(True)

        frmDmrChannel.cboDmrChannel_1000.Visible = False
        HighlightColumnHeader(frmDmrChannel.dgvDmrChannel_0000, 0, "0")

        CurrentChannel = iChNo
        _editKind = 1
        _editRow = iRow
        frmDmrChannel.txtDmrChannel_1000.Text = GetChannelName(iChNo)
        PlaceEditorAt(frmDmrChannel.txtDmrChannel_1000, frmDmrChannel.dgvDmrChannel_0000, 0, iRow)
        frmDmrChannel.txtDmrChannel_1000.Visible = True
        frmDmrChannel.cboDmrChannel_1000.Visible = False
        frmDmrChannel.txtDmrChannel_1000.BringToFront()
        frmDmrChannel.txtDmrChannel_1000.Focus()
        frmDmrChannel.txtDmrChannel_1000.SelectAll()

        _isEditing = True
        _isBeginningEdit = False

        Return 0

EH:
        _isBeginningEdit = False
        ShowErr("modDmrChannelFace->DmrChannelFace_BeginEditChName  261001_110700")
        Return 9
    End Function

    ''' <summary>
    ''' Applies the open editor's text: a name through SetChannelName after cleaning and width
    ''' cutting, or a parameter through SetParamValue. It then closes the editor and refreshes the
    ''' list row (or the whole list), the picker item and the parameter grid. A rejected value shows
    ''' an error hint, but the editor still closes.
    ''' </summary>
    Friend Function CommitEdit() As Boolean
        Dim bCombo As Boolean
        Dim strV As String

        On Error GoTo EH

        RestoreColumnHeader()

        ' Focus changes during BeginEdit can trigger a commit; those are ignored until setup is
        ' done.
        If _isBeginningEdit = True Then
            Return True
        End If

        bCombo = frmDmrChannel.cboDmrChannel_1000.Visible

        If bCombo = False AndAlso frmDmrChannel.txtDmrChannel_1000.Visible = False Then
            Return True
        End If

        If _editRow < 0 Then
            CancelEdit()
            Return True
        End If

        ' The selected item is preferred; the combo text is used only when nothing is selected.
        If bCombo = True Then
            If frmDmrChannel.cboDmrChannel_1000.SelectedItem Is Nothing = False Then
                strV = CStr(frmDmrChannel.cboDmrChannel_1000.SelectedItem)
            Else
                strV = frmDmrChannel.cboDmrChannel_1000.Text
            End If
        Else
            strV = frmDmrChannel.txtDmrChannel_1000.Text
        End If

        If _editKind = 1 Then
            strV = CutToWidth(CleanText(Trim(strV)), 128)
            SetChannelName(CurrentChannel, strV)
            ' An empty name is still written, and a hint is shown.
            If Len(Trim(strV)) = 0 Then
                ShowHint(mstrSoftFace(3585))
            Else
                ShowHint("")
            End If
            _editKind = 0
            ExitEditMode(False)
            If RefreshChannelRow(CurrentChannel) = False Then
                RefreshChannelList()
            End If
            RefreshChannelComboItem(CurrentChannel)
            RefreshParamGrid()
            Return True
        End If

        If SetParamValue(_editRow, strV) <> 0 Then
            ShowHint(mstrSoftFace(3586))
        Else
            ShowHint("")
        End If

        ExitEditMode(False)
        ' Checked after the write, because changing the type (code 3) may switch the layout.
        BuildParamDefinitions()
        If RefreshChannelRow(CurrentChannel) = False Then
            RefreshChannelList()
        End If
        RefreshChannelComboItem(CurrentChannel)
        AdjustLayout()
        RefreshParamGrid()

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CommitEdit  261001_110701")
        Return False
    End Function

    ''' <summary>
    ''' Hides both editor controls without writing anything, clears the edit state and reselects the
    ''' current channel in the list.
    ''' </summary>
    Friend Function CancelEdit() As Boolean
        On Error GoTo EH

        RestoreColumnHeader()

        frmDmrChannel.txtDmrChannel_1000.Visible = False
        frmDmrChannel.cboDmrChannel_1000.Visible = False

        _editRow = -1
        _editKind = 0
        _isEditing = False

        SelectChannelRow(CurrentChannel)
        Return True
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_CancelEdit  261001_110702")
        Return False
    End Function

    ''' <summary>
    ''' With bKeepEditor True only the edit row, edit kind and highlight are reset, and the controls
    ''' are left for the caller. False cancels completely and moves focus to the parameter grid when
    ''' the form has focus, so keys do not go to a hidden editor.
    ''' </summary>
    Friend Function ExitEditMode(Optional ByVal bKeepEditor As Boolean = False) As Boolean
        On Error GoTo EH

        If bKeepEditor = True Then
            RestoreColumnHeader()
            _editRow = -1
            _editKind = 0

            Return True
        End If

        CancelEdit()

        If frmDmrChannel.ContainsFocus = True AndAlso frmDmrChannel.dgvDmrChannel_0001.Focused = False Then
            frmDmrChannel.dgvDmrChannel_0001.Focus()
        End If

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ExitEditStatus  261001_110703")
        Return False
    End Function

    ''' <summary>
    ''' User scrolling closes an open editor, since it would no longer sit over its cell; scrolls
    ''' this module makes are ignored.
    ''' </summary>
    Friend Function OnParamScroll() As Boolean
        On Error GoTo EH

        If _isScrolling = True Then
            Return True
        End If

        If _isEditing = True Then
            ExitEditMode(False)
        End If

        Return True
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ParamScroll  261001_110704")
        Return False
    End Function

    ''' <summary>
    ''' A click outside the cells commits an open editor; clicks on cells are left to the cell
    ''' handlers.
    ''' </summary>
    Friend Function OnParamMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Dim dgv As DataGridView
        On Error GoTo EH

        dgv = CType(sender, DataGridView)
        If dgv.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell AndAlso _isEditing = True Then
            CommitEdit()
        End If

        Return True
EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ParamMouseClick  261001_110705")
        Return False
    End Function

#End Region

#Region "3.4 编码"
    ''' <summary>
    ''' INI key suffix per code for saved defaults. Codes 0 and 3 have none, so name and type are
    ''' never defaulted. Codes 30 and 101 share 'OnlyRx' and 28 and 102 share 'Power', but digital
    ''' and analog keys have different prefixes.
    ''' </summary>
    Private Function GetDefaultKey(ByVal iCode As Integer) As String
        Select Case iCode
            Case 0
                Return ""
            Case 1
                Return "FreRx"
            Case 2
                Return "FreTx"
            Case 3
                Return ""
            Case 4
                Return "Slot"
            Case 5
                Return "CcTx"
            Case 6
                Return "CcRx"
            Case 7
                Return "Polite"
            Case 8
                Return "RxSql"
            Case 9
                Return "HoldPv"
            Case 10
                Return "HoldGp"
            Case 11
                Return "CallType"
            Case 12
                Return "Sms"
            Case 13
                Return "Gps"
            Case 14
                Return "Stun"
            Case 15
                Return "Tot"
            Case 16
                Return "TotPre"
            Case 17
                Return "TotReKey"
            Case 18
                Return "TxContact"
            Case 19
                Return "RxGrp"
            Case 20
                Return "ScanList"
            Case 21
                Return "EncList"
            Case 22
                Return "RadioId"
            Case 23
                Return "EmgSys"
            Case 24
                Return "Dcdm"
            Case 25
                Return "DigMonitor"
            Case 26
                Return "DataPhase"
            Case 27
                Return "HomeCh"
            Case 28
                Return "Power"
            Case 29
                Return "RelayOffline"
            Case 30
                Return "OnlyRx"
            Case 31
                Return "SmsTpl"
            Case 100
                Return "DepartFre"
            Case 101
                Return "OnlyRx"
            Case 102
                Return "Power"
            Case 103
                Return "Bandwidth"
            Case 104
                Return "Vox"
            Case 105
                Return "Reverse"
            Case 106
                Return "Scramble"
            Case 107
                Return "Compand"
            Case 108
                Return "Scan"
            Case 109
                Return "NoiseRed"
            Case 110
                Return "ScrGrp"
            Case 111
                Return "TalkAround"
            Case 112
                Return "OptSign"
            Case 113
                Return "BusyLock"
            Case 114
                Return "SpMute"
            Case 115
                Return "DepartDir"
            Case 116
                Return "Hop"
            Case 117
                Return "DigServ"
            Case 118
                Return "HopKey"
            Case 119
                Return "PttId"
            Case 120
                Return "QtDec"
            Case 121
                Return "QtEnc"
            Case 122
                Return "ScrFre"
            Case 123
                Return "MeasCode"
            Case 124
                Return "SpeCode"
            Case 125
                Return "CtDegree"
            Case 126
                Return "SelCallDecGrp"
            Case 127
                Return "SelCallEncGrp"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Last-resort defaults in stored form (a choice index or a number), which DefaultToDisplay
    ''' converts. For example, analog code 102 '2' becomes the third choice of that row.
    ''' </summary>
    Private Function GetBuiltInDefault(ByVal iSet As Integer, ByVal iCode As Integer) As String
        On Error GoTo EH

        If iSet = 0 Then
            Select Case iCode
                Case 1, 2
                    Return "400.00000"
                Case 4
                    Return "1"
                Case 5, 6, 8, 9, 10, 15, 16, 17, 18, 19, 20, 21, 22, 23
                    Return "0"
                Case 7
                    Return "0"
                Case 11
                    Return "0"
                Case 12, 13, 14
                    Return "0"
                Case Else
                    Return "" '未定义
            End Select
        End If

        '模拟
        Select Case iCode
            Case 1, 2
                Return "400.00000"
            Case 100
                Return "" '默认空
            Case 101, 104, 105, 106, 107, 108, 109, 116, 117, 118
                Return "0"
            Case 102
                Return "2"
            Case 103
                Return "1"
            Case 110
                Return "0"
            Case 111
                Return "0"
            Case 112, 113, 115
                Return "0"
            Case 114
                Return "0"
            Case 119
                Return "0"
            Case 120, 121, 122
                Return "0"
            Case Else
                Return "" '未定义
        End Select

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DefBuiltIn  261001_110706")
        Return ""

    End Function

    ''' <summary>
    ''' Looks up the user-saved key (DmrCh_DigSet_ or DmrCh_AnaSet_), then the shipped key (…Def_),
    ''' then the built-in value, moving on whenever a step gives empty text or 'Error'. For example,
    ''' digital slot with neither key present gives '1'.
    ''' </summary>
    Friend Function GetDefaultValue(ByVal iSet As Integer, ByVal iCode As Integer) As String
        Dim strName As String
        On Error GoTo EH

        strName = GetDefaultKey(iCode)
        If strName = "" Then
            Return ""
        End If

        If iSet = 0 Then
            GetDefaultValue = ReadIni("DMR_Channel", "DmrCh_DigSet_" & strName)
            If GetDefaultValue = "" OrElse GetDefaultValue = "Error" Then
                GetDefaultValue = ReadIni("DMR_Channel", "DmrCh_DigDef_" & strName)
            End If
        Else
            GetDefaultValue = ReadIni("DMR_Channel", "DmrCh_AnaSet_" & strName)
            If GetDefaultValue = "" OrElse GetDefaultValue = "Error" Then
                GetDefaultValue = ReadIni("DMR_Channel", "DmrCh_AnaDef_" & strName)
            End If
        End If

        If GetDefaultValue = "Error" Then
            GetDefaultValue = ""
        End If

        If GetDefaultValue = "" Then
            GetDefaultValue = GetBuiltInDefault(iSet, iCode)
        End If

        Return GetDefaultValue

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DefVal  261001_110707")
        Return ""
    End Function

    ''' <summary>
    ''' Turns a stored default into the display text SetParamValue expects. BIT '1' becomes the 'on'
    ''' text and anything else 'off'. ENUM and ENUMBIT accept a choice text or its index: '1' with
    ''' choices 'A|B' gives 'B', but with choices '1|2' the text match '1' wins. TONE n gives
    ''' gstrCtdcsItem_0(n-1), 0 means none, and SCPFRE '0' gives empty.
    ''' </summary>
    Private Function DefaultToDisplay(ByVal iRow As Integer, ByVal strRaw As String) As String
        On Error GoTo EH
        Dim iType As Integer
        iType = _paramTypes(iRow)

        strRaw = Trim(strRaw)

        If strRaw = "" Then
            Return ""
        End If

        If iType = DMRCHF_TYP_BIT Then
            If strRaw = "1" Then
                Return mstrSoftFace(3507)
            Else
                Return mstrSoftFace(3508)
            End If
        End If

        Dim strV As String
        Dim iV As Integer
        Dim iX As Integer
        If iType = DMRCHF_TYP_ENUM OrElse iType = DMRCHF_TYP_ENUMBIT Then
            strV = _paramEnums(iRow)
            For iX = 0 To UBound(Split(strV, "|", , CompareMethod.Text), 1)
                If Split(strV, "|", , CompareMethod.Text)(iX) = strRaw Then
                    Return strRaw
                End If
            Next

            If IsNumeric(strRaw) = False Then
                Return "" '默认值无效
            End If

            iV = CInt(Val(strRaw))
            If iV < 0 OrElse iV > UBound(Split(strV, "|", , CompareMethod.Text), 1) Then
                Return ""
            End If

            Return Split(strV, "|", , CompareMethod.Text)(iV)
        End If

        If iType = DMRCHF_TYP_TONE Then
            If IsNumeric(strRaw) = False Then
                Return "" '默认值无效
            End If
            iV = CInt(Val(strRaw))
            If iV <= 0 Then
                Return ""
            End If
            If iV > UBound(gstrCtdcsItem_0, 1) + 1 Then
                Return ""
            End If
            Return gstrCtdcsItem_0(iV - 1)
        End If

        If iType = DMRCHF_TYP_SCPFRE Then
            If Trim(strRaw) = "0" Then
                Return ""
            Else
                Return strRaw
            End If
        End If

        Return strRaw

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DefConv  261001_110708")
        Return ""
    End Function

    ''' <summary>
    ''' Inverse of DefaultToDisplay. Numeric choice texts are saved as themselves and other choices
    ''' as their index, and DefaultToDisplay reads either back. TONE saves '0' for none or an
    ''' unknown text and the 1-based position otherwise.
    ''' </summary>
    Private Function DisplayToDefault(ByVal iRow As Integer, ByVal strUi As String) As String
        Dim iType As Integer

        On Error GoTo EH
        iType = _paramTypes(iRow)

        strUi = Trim(strUi)

        If iType = DMRCHF_TYP_BIT Then
            If strUi = mstrSoftFace(3507) Then
                Return "1"
            Else
                Return "0"
            End If
        End If

        Dim strV As String
        Dim iX As Integer
        If iType = DMRCHF_TYP_ENUM OrElse iType = DMRCHF_TYP_ENUMBIT Then
            strV = _paramEnums(iRow)
            For iX = 0 To UBound(Split(strV, "|", , CompareMethod.Text), 1)
                If Split(strV, "|", , CompareMethod.Text)(iX) = strUi Then
                    If IsNumeric(strUi) = True Then
                        Return strUi
                    Else
                        Return CStr(iX)
                    End If
                End If
            Next iX
            Return ""
        End If

        If iType = DMRCHF_TYP_TONE Then
            If strUi = "" OrElse strUi = mstrSoftFace(746) Then
                Return "0"
            End If
            For iX = 0 To UBound(gstrCtdcsItem_0, 1)
                If gstrCtdcsItem_0(iX) = strUi Then
                    Return CStr(iX + 1)
                End If
            Next
            Return "0"
        End If

        If iType = DMRCHF_TYP_SCPFRE Then
            If strUi = "" Then
                Return "0"
            End If

            Return strUi
        End If

        Return strUi

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_DefInv  261001_110709")
        Return ""
    End Function
#End Region

#Region "3.5 定制"
    ''' <summary>
    ''' True when the digital part (slot byte) or the analog part (byte 12) of a record still holds
    ''' &amp;HFF.
    ''' </summary>
    Friend Function IsChannelAreaBlank(ByVal iChNo As Integer, ByVal iSet As Integer) As Boolean
        Dim iKey As Integer

        On Error GoTo EH

        iKey = ResolveSlot(iChNo)
        If iSet = 0 Then
            If gbytMcuFlash(iKey + DmrChannelModule.DMRCH_OFF_SLOT) = &HFF Then
                Return True
            End If
        Else
            If gbytMcuFlash(iKey + 12) = &HFF Then
                Return True
            End If
        End If

        Return False

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_AreaVirgin  261001_110710")
        Return False
    End Function

    ''' <summary>
    ''' Sets the type flag for iSet, forces the matching parameter table, and writes each row's
    ''' default through SetParamValue. Rows whose default is empty are skipped, except code 100 and
    ''' codes from 120 up, which get the empty value so each type's empty handling applies; for
    ''' example, SCPFRE and MEASCODE clear their bytes.
    ''' </summary>
    Friend Function ApplyDefaults(ByVal iSet As Integer) As Boolean
        On Error GoTo EH

        If CurrentChannel < 1 Then
            Return False
        End If

        If iSet = 0 Then
            ' The flag is written first so BuildParamDefinitions picks the matching layout for
            ' CurrentChannel.
            gbytMcuFlash(ResolveSlot(CurrentChannel) + DmrChannelModule.DMRCH_OFF_DMRFLAG) = 1
        Else
            gbytMcuFlash(ResolveSlot(CurrentChannel) + DmrChannelModule.DMRCH_OFF_DMRFLAG) = &HFF
        End If

        _currentLayout = -1
        BuildParamDefinitions()
        Dim i As Integer
        Dim iCode As Integer
        Dim strV As String
        Dim bAllAffected As Boolean

        For i = 0 To RowCount - 1
            iCode = _paramCodes(i)
            ' Type was just set above, so it is not defaulted.
            If iCode = 3 Then
                Continue For
            End If

            strV = DefaultToDisplay(i, GetDefaultValue(iSet, iCode))
            bAllAffected = (iCode = 100 OrElse iCode >= 120)
            If strV <> "" OrElse bAllAffected = True Then
                SetParamValue(i, strV)
            End If
        Next i

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ApplyDef  261001_110711")
        Return False
    End Function

    ''' <summary>
    ''' Saves the current record's values as the user defaults for iSet, converted by
    ''' DisplayToDefault. The rows come from the table currently built, whatever iSet is.
    ''' </summary>
    Friend Function SaveDefaults(ByVal iSet As Integer) As Boolean
        Dim iRow As Integer
        Dim strCode As String
        Dim strKey As String

        On Error GoTo EH

        If CurrentChannel < 1 Then
            Return False
        End If

        If iSet = 0 Then
            strKey = "DmrCh_DigSet_"
        Else
            strKey = "DmrCh_AnaSet_"
        End If

        For iRow = 0 To RowCount - 1
            strCode = GetDefaultKey(_paramCodes(iRow))
            If strCode <> "" Then
                WriteIni("DMR_Channel", strKey & strCode, DisplayToDefault(iRow, GetParamValue(iRow)))
            End If
        Next

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_SaveDef  261001_110712")
        Return False
    End Function

    ''' <summary>
    ''' Writes empty values so GetDefaultValue falls back to the shipped and built-in defaults. Only
    ''' codes in the table currently built are cleared.
    ''' </summary>
    Friend Function ClearDefaults(ByVal iSet As Integer) As Boolean
        Dim iRow As Integer
        Dim strCode As String
        Dim strKey As String

        On Error GoTo EH

        If iSet = 0 Then
            strKey = "DmrCh_DigSet_"
        Else
            strKey = "DmrCh_AnaSet_"
        End If

        For iRow = 0 To RowCount - 1
            strCode = GetDefaultKey(_paramCodes(iRow))
            If strCode <> "" Then
                WriteIni("DMR_Channel", strKey & strCode, "")
            End If
        Next

        Return True

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_ClearDef  261001_110713")
        Return False
    End Function

    ''' <summary>
    ''' True when no zone filter applies (index 0, no zones, or an index past the last zone) or the
    ''' channel is a member of the selected zone. The zone is selected in DmrZoneList only when it
    ''' is not already selected, since list fills call this for every channel. An error returns
    ''' True, so a failure shows channels rather than hiding them.
    ''' </summary>
    Friend Function IsInZone(ByVal iChNo As Integer) As Boolean
        Dim iZoneNo As Integer

        On Error GoTo EH

        iZoneNo = ZoneIndex
        If iZoneNo < 1 OrElse DmrZoneList.ZoneCount < 1 Then
            Return True
        End If

        If iZoneNo > DmrZoneList.ZoneCount Then
            Return True
        End If

        If DmrZoneList.SelectedZone <> iZoneNo - 1 Then
            DmrZoneList.SelectZone(iZoneNo - 1)
        End If

        For i As Integer = 0 To DmrZoneList.SelectedMemberCount - 1
            If DmrZoneList.SelectedMembers(i) = iChNo Then
                Return True
            End If
        Next i

        Return False

EH:
        ShowErr("modDmrChannelFace->DmrChannelFace_InZone  261001_110714")
        Return True
    End Function
#End Region

#Region "3.6 编码存取"
    Friend Function ReadCtcssTone(ByVal iAddr As Integer) As String
        On Error GoTo EH

        If gbytMcuFlash(iAddr) = 255 AndAlso gbytMcuFlash(iAddr + 1) = 255 Then
            Return ""
        End If

        ' Example: bytes &HFD,&H78 give 30973, times 250000 \ 258111 = 29999; the last digit 9
        ' rounds up, giving 3000. A result outside 360..3600 is shown as 3400.
        Dim iV As Long = CLng(gbytMcuFlash(iAddr + 1)) * 256 + CLng(gbytMcuFlash(iAddr))
        iV = iV * 10 * 25000 \ 258111
        If iV Mod 10 >= 5 Then
            iV = iV + 5
        End If
        iV = iV \ 10

        If iV < 360 OrElse iV > 3600 Then
            iV = 3400
        End If

        Return CStr(iV)

EH:
        Return ""
    End Function

    ''' <summary>
    ''' Byte 0 must be the marker &amp;H5A. Byte 1 is the key for bytes 2–4, and the four decoded
    ''' bytes are shown as eight hex digits.
    ''' </summary>
    Friend Function ReadMeasCode(ByVal iAddr As Integer) As String
        Dim i As Integer
        Dim iKey As Integer
        Dim abV(3) As Byte

        On Error GoTo EH

        If gbytMcuFlash(iAddr) <> &H5A Then
            Return ""
        End If

        iKey = gbytMcuFlash(iAddr + 1)
        abV(0) = CByte(iKey Xor &HA6)
        abV(1) = CByte(((gbytMcuFlash(iAddr + 2) Xor &H1C) + iKey + &HEA) And &HFF)
        abV(2) = CByte(((gbytMcuFlash(iAddr + 3) Xor &HC4) + iKey + &HA5) And &HFF)
        abV(3) = CByte(((gbytMcuFlash(iAddr + 4) Xor &H5D) + iKey + &H53) And &HFF)

        Dim strR As String = ""
        For i = 0 To 3
            strR = strR & Hex(abV(i)).PadLeft(2, "0"c)
        Next

        Return strR

EH:
        Return ""
    End Function

    ''' <summary>
    ''' Inverse of ReadMeasCode. Empty text clears the five bytes to &amp;HFF and the flag bit;
    ''' otherwise exactly eight hex digits are required, and JudgeChar_0_9_A_F returning empty for
    ''' any of them rejects the text.
    ''' </summary>
    Friend Function WriteMeasCode(ByVal iAddr As Integer, ByVal strCode As String) As Boolean
        Dim i As Integer
        Dim strAll As String
        Dim strX As String
        Dim iV(3) As Integer

        On Error GoTo EH

        strCode = UCase(Trim(strCode))

        If strCode = "" Then
            For i = 0 To 4
                gbytMcuFlash(iAddr + i) = &HFF
            Next

            gbytMcuFlash(iAddr + 12) = CByte(gbytMcuFlash(iAddr + 12) And &HFD)
            Return True
        End If

        If Len(strCode) <> 8 Then
            Return False
        End If

        strAll = ""
        For i = 1 To 8
            strX = JudgeChar_0_9_A_F(Mid(strCode, i, 1))
            strAll = strAll & strX
            If strX = "" Then
                Return False
            End If
        Next

        For i = 0 To 3
            iV(i) = CInt(Val("&H" & Mid(strAll, i * 2 + 1, 2)))
        Next

        iV(0) = iV(0) Xor &HA6
        ' &H200 is added so the subtractions stay non-negative before masking to a byte; this
        ' undoes ReadMeasCode's add-then-mask.
        iV(1) = ((iV(1) + &H200 - iV(0) - &HEA) Xor &H1C) And &HFF
        iV(2) = ((iV(2) + &H200 - iV(0) - &HA5) Xor &HC4) And &HFF
        iV(3) = ((iV(3) + &H200 - iV(0) - &H53) Xor &H5D) And &HFF

        gbytMcuFlash(iAddr) = &H5A
        For i = 0 To 3
            gbytMcuFlash(iAddr + 1 + i) = CByte(iV(i))
        Next

        ' The flag bit twelve bytes after the marker follows bit 1 of the stored key byte.
        If (iV(0) And &H2) <> 0 Then
            gbytMcuFlash(iAddr + 12) = CByte(gbytMcuFlash(iAddr + 12) Or &H2)
        Else
            gbytMcuFlash(iAddr + 12) = CByte(gbytMcuFlash(iAddr + 12) And &HFD)
        End If

        Return True

EH:
        Return False
    End Function

    ''' <summary>
    ''' Derives a key byte for RwCodeDec and RwCodeEnc from the first four bytes of record iRec:
    ''' they are assembled into one 32-bit value, split back into bytes, run through DatCrc16Chk,
    ''' and the XOR of the two result bytes goes into arrgbytRdWrCodeKeyRandom(1).
    ''' </summary>
    Friend Sub PrepareCipherKey(ByVal iRec As Integer)
        Dim iSeq As Long
        Dim abSeq(3) As Byte

        On Error GoTo EH

        iSeq = CLng(Val("&H" & Hex(gbytMcuFlash(iRec + 3)).PadLeft(2, "0"c) & Hex(gbytMcuFlash(iRec + 2)).PadLeft(2, "0"c) & Hex(gbytMcuFlash(iRec + 1)).PadLeft(2, "0"c) & Hex(gbytMcuFlash(iRec + 0)).PadLeft(2, "0"c)))
        abSeq(0) = CByte(iSeq And &HFF)
        abSeq(1) = CByte((iSeq >> 8) And &HFF)
        abSeq(2) = CByte((iSeq >> 16) And &HFF)
        abSeq(3) = CByte((iSeq >> 24) And &HFF)

        Dim abD() As Byte = DatCrc16Chk(abSeq)
        arrgbytRdWrCodeKeyRandom(1) = abD(0) Xor abD(1)

EH:
    End Sub

    ''' <summary>
    ''' Marker &amp;H5A, then five bytes read as ten hex digits and decoded by RwCodeDec with the
    ''' record's key. Slot 0 of the key array is set only around the call and reset afterwards, also
    ''' on error. Only a four-character result is accepted.
    ''' </summary>
    Friend Function ReadSpeCode(ByVal iAddr As Integer, ByVal iRec As Integer) As String
        On Error GoTo EH

        If gbytMcuFlash(iAddr) <> &H5A Then
            Return ""
        End If

        Dim i As Integer
        Dim strHex As String = ""
        For i = 1 To 5
            strHex = strHex & Hex(gbytMcuFlash(iAddr + i)).PadLeft(2, "0"c)
        Next

        PrepareCipherKey(iRec)
        arrgbytRdWrCodeKeyRandom(0) = &H9A
        strHex = RwCodeDec(strHex)
        arrgbytRdWrCodeKeyRandom(0) = 0

        If Len(strHex) = 4 Then
            Return strHex
        End If

        Return ""

EH:
        arrgbytRdWrCodeKeyRandom(0) = 0
        Return ""
    End Function

    ''' <summary>
    ''' Empty text clears the marker and five bytes to &amp;HFF. Otherwise exactly four characters
    ''' with codes 32–127 are required, encoded with the record's key, and the first ten hex digits
    ''' of the result become five bytes after the marker.
    ''' </summary>
    Friend Function WriteSpeCode(ByVal iAddr As Integer, ByVal iRec As Integer, ByVal strCode As String) As Boolean
        Dim i As Integer
        Dim strCodeY As String
        Dim iV As Integer

        On Error GoTo EH
        strCode = Trim(strCode)

        If strCode = "" Then
            For i = 0 To 5
                gbytMcuFlash(iAddr + i) = &HFF
            Next
            Return True
        End If

        If Len(strCode) <> 4 Then
            Return False
        End If

        For i = 1 To 4
            iV = Asc(Mid(strCode, i, 1))
            If iV < &H20 OrElse iV >= &H80 Then
                Return False
            End If
        Next

        PrepareCipherKey(iRec)
        arrgbytRdWrCodeKeyRandom(0) = &H9A
        strCodeY = RwCodeEnc(strCode)
        arrgbytRdWrCodeKeyRandom(0) = 0

        If Len(strCodeY) < 10 Then
            Return False
        End If

        gbytMcuFlash(iAddr) = &H5A
        For i = 0 To 4
            gbytMcuFlash(iAddr + 1 + i) = CByte(Val("&H" & Mid(strCodeY, 1 + 2 * i, 2)))
        Next

        Return True

EH:
        arrgbytRdWrCodeKeyRandom(0) = 0
        Return False
    End Function

#End Region

#End Region 'ModuleBody

#Region "Win32 Structures"
    ''' <summary>
    ''' Laid out like the Win32 COMBOBOXINFO structure, with Rectangle filling the place of RECT as
    ''' four integers. Only Size and ListHandle are used here.
    ''' </summary>
    Private Structure ComboBoxInfo
        Public Size As Integer
        Public ItemRect As Rectangle
        Public ButtonRect As Rectangle
        Public ButtonState As Integer
        Public ComboHandle As IntPtr
        Public EditHandle As IntPtr
        Public ListHandle As IntPtr
    End Structure

    ''' <summary>
    ''' Laid out like the Win32 POINT structure; WindowFromPoint takes it by value.
    ''' </summary>
    Private Structure NativePoint
        Public X As Integer
        Public Y As Integer
    End Structure
#End Region

End Module
