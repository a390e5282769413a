' Drives the group panel on frmDmrZoneList, where each of four groups has a zone combo, a channel
' combo and two labels tagged 100 to 107. InitFace loads settings and the buffer and sets
' FaceReady. DatToShow then refills every combo, reconciles DmrZoneGroup's arrays with what is
' shown and writes them back with ConfigToBuf. ZoneChanged and ChChanged turn a combo position
' into a zone index or channel number through rZone_List and rCh_List. While gDmrZGF_bAtShow is
' set, both handlers return without acting, so selections made by the code are not taken as user
' edits.
Option Compare Text
Module DmrZoneGroupFace
    ''' <summary>
    ''' Panel height is 91 for one group plus 83 per extra group; with four groups it is 91 + 3*83 =
    ''' 340.
    ''' </summary>
    Private Const DMRZGF_H_BASE As Integer = 91
    Private Const DMRZGF_H_STEP As Integer = 83
    ''' <summary>
    ''' Horizontal gap that PlaceFace leaves between the grid and the panel.
    ''' </summary>
    Private Const DMRZGF_GAP_X As Integer = 20
    ''' <summary>
    ''' Number of valid entries in rZone_List, set by FillZone and used to bound zone combo
    ''' positions.
    ''' </summary>
    Private mZoneItemCnt As Integer
    '-- OnLoad 里置 true，其后才能刷新
    Public FaceReady As Boolean = False
    '-- 在 DatToShow 里置 true，刷新期间不接受“Changed”事件
    Private gDmrZGF_bAtShow As Boolean = False
    '-- 已挂钩 Tips 事件
    Private gDmrZGF_bHookedTips As Boolean = False
    ''' <summary>
    ''' Maps a zone combo position to a zone index; all four zone combos list the same usable zones,
    ''' so one table serves them all, capped at 256 entries.
    ''' </summary>
    Private rZone_List(0 To 255) As Integer
    ''' <summary>
    ''' Per group, maps a channel combo position to a channel number for up to 512 entries, with
    ''' rCh_Cnt holding how many are valid.
    ''' </summary>
    Private rCh_List(0 To DMRZG_GRP_MAX - 1, 0 To 511) As Integer
    Private rCh_Cnt(0 To DMRZG_GRP_MAX - 1) As Integer
    ''' <summary>
    ''' Tags come in pairs per group: even is the zone control, odd the channel control. Example:
    ''' tag "105" gives group (105-100)\2 = 2 with bZone False. Any tag outside 100 to 107 returns
    ''' -1 and leaves bZone unchanged.
    ''' </summary>
    Friend Function IndexOfTag(ByVal strTag As String, ByRef bZone As Boolean) As Integer
        On Error GoTo Errtrap
        Dim idx As Integer
        idx = CInt(Val(strTag))
        If idx < 100 Or idx > 107 Then
            IndexOfTag = -1 : Exit Function
        End If
        bZone = (idx Mod 2 = 0)
        IndexOfTag = (idx - 100) \ 2
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_IdxOfTag  _42  261001_091435")
        IndexOfTag = -1
    End Function
    ''' <summary>
    ''' Inverse of IndexOfTag for combo boxes: group 1's channel combo is 100 + 2 + 1 = 103; any
    ''' number past 106 falls to the 0107 control.
    ''' </summary>
    Private Function ItemOfGrp(ByVal iGrp As Integer, ByVal bZone As Boolean) As ComboBox
        Dim idx As Integer
        idx = 100 + iGrp * 2 : If bZone = False Then idx = idx + 1
        Select Case idx
            Case 100
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0100
            Case 101
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0101
            Case 102
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0102
            Case 103
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0103
            Case 104
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0104
            Case 105
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0105
            Case 106
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0106
            Case Else
                ItemOfGrp = frmDmrZoneList.cboDmrZoneList_0107
        End Select
    End Function
    ''' <summary>
    ''' Same mapping as ItemOfGrp, returning the label beside each combo.
    ''' </summary>
    Private Function CapOfGrp(ByVal iGrp As Integer, ByVal bZone As Boolean) As Label
        Dim idx As Integer
        idx = 100 + iGrp * 2 : If bZone = False Then idx = idx + 1
        Select Case idx
            Case 100
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0100
            Case 101
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0101
            Case 102
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0102
            Case 103
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0103
            Case 104
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0104
            Case 105
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0105
            Case 106
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0106
            Case Else
                CapOfGrp = frmDmrZoneList.lblDmrZoneList_0107
        End Select
    End Function
    '-- FormLoad 里调用，执行一次
    Friend Function InitFace() As Boolean
        ' Settings must be read and the buffer decoded before FaceReady is set, since DatToShow
        ' and both change handlers refuse to act until then; the combos stay empty here until
        ' DatToShow fills them.
        On Error GoTo Errtrap
        If DmrZoneGroup.LoadExtConfig() = False Then
            InitFace = False : Exit Function
        End If
        If DmrZoneGroup.BufToConfig() = False Then
            InitFace = False : Exit Function
        End If
        FaceReady = True
        ShowFace()
        InitFace = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_InitOp  _45  261001_091436")
        InitFace = False
    End Function
    '-- 配置是否有多个分组，从而确定显示的控件数量和标题文字。
    Friend Function ShowFace() As Boolean
        ' All four rows get captions but only the first GroupCount rows are visible, and the panel
        ' height then shrinks to fit those rows using the constants above; DatToShow calls this
        ' again after each refresh.
        On Error GoTo Errtrap
        Dim i As Integer
        Dim bVisible As Boolean
        frmDmrZoneList.gbDmrZoneList_0000.Text = mstrSoftFace(3711)
        For i = 0 To DMRZG_GRP_MAX - 1
            bVisible = (i <= DmrZoneGroup.GroupCount - 1)
            CapOfGrp(i, True).Text = mstrSoftFace(3695 + i * 2)
            CapOfGrp(i, False).Text = mstrSoftFace(3696 + i * 2)
            CapOfGrp(i, True).Visible = bVisible
            CapOfGrp(i, False).Visible = bVisible
            ItemOfGrp(i, True).Visible = bVisible
            ItemOfGrp(i, False).Visible = bVisible
        Next i
        ApplyFormScale(frmDmrZoneList, 3)
        '-- 悬停时的 Tips 支持
        DmrZoneGrpFace_HookTips()
        '-- 调整面板的高度: 使面板上面的控件恰好够用(如一行)
        frmDmrZoneList.gbDmrZoneList_0000.Height = DMRZGF_H_BASE + (DmrZoneGroup.GroupCount - 1) * DMRZGF_H_STEP
        ShowFace = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_ShowFace  _47  261001_091437")
        ShowFace = False
    End Function
    ''' <summary>
    ''' The flag keeps repeated ShowFace calls from adding the same handlers again, which would run
    ''' each handler several times per mouse event.
    ''' </summary>
    Private Function DmrZoneGrpFace_HookTips() As Boolean
        On Error GoTo Errtrap
        Dim iGrp As Integer, iKind As Integer, bZone As Boolean
        If gDmrZGF_bHookedTips = True Then
            DmrZoneGrpFace_HookTips = True : Exit Function
        End If
        For iGrp = 0 To DMRZG_GRP_MAX - 1
            For iKind = 0 To 1
                bZone = (iKind = 0)
                AddHandler CapOfGrp(iGrp, bZone).MouseEnter, AddressOf DmrZoneGrpFace_CtlMouseEnter
                AddHandler ItemOfGrp(iGrp, bZone).MouseEnter, AddressOf DmrZoneGrpFace_CtlMouseEnter
                AddHandler CapOfGrp(iGrp, bZone).MouseLeave, AddressOf DmrZoneGrpFace_CtlMouseLeave
                AddHandler ItemOfGrp(iGrp, bZone).MouseLeave, AddressOf DmrZoneGrpFace_CtlMouseLeave
            Next iKind
        Next iGrp
        gDmrZGF_bHookedTips = True
        DmrZoneGrpFace_HookTips = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_HookTips  _49  261001_091438")
        DmrZoneGrpFace_HookTips = False
    End Function
    ''' <summary>
    ''' Finds group and kind from the control's Tag, picks the zone or channel tip text for that
    ''' group, and passes the control's left edge in form client coordinates to ShowHint. Controls
    ''' without a valid tag show no tip.
    ''' </summary>
    Private Sub DmrZoneGrpFace_CtlMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo Errtrap
        Dim ctl As Control
        Dim strTip As String
        Dim bZone As Boolean
        Dim XScreen As Integer
        Dim idx As Integer
        Dim ptOfParent As Point
        ctl = CType(sender, Control)
        idx = IndexOfTag(CStr(ctl.Tag), bZone)
        If idx < 0 Then
            Exit Sub
        End If
        If bZone Then
            strTip = mstrSoftFace(3703 + idx * 2)
        Else
            strTip = mstrSoftFace(3704 + idx * 2)
        End If
        ptOfParent = frmDmrZoneList.PointToClient(ctl.PointToScreen(New Point(0, 0)))
        XScreen = ptOfParent.X
        DmrZoneListFace.ShowHint(strTip, XScreen)
        Exit Sub
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_CtlMouseEnter  _51  261001_091439")
    End Sub
    Private Sub DmrZoneGrpFace_CtlMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo Errtrap
        DmrZoneListFace.ShowHint("", -1)
        Exit Sub
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_CtlMouseLeave  _53  261001_091440")
    End Sub
    ''' <summary>
    ''' Lists usable zones in list order so that combo position i shows zone rZone_List(i); usable
    ''' zones past the 256th are left out. Returns the count and stores it in mZoneItemCnt.
    ''' </summary>
    Private Function DmrZoneGrpFace_FillZone() As Integer
        On Error GoTo Errtrap
        Dim i As Integer
        Dim iCnt As Integer
        iCnt = 0
        For i = 0 To DmrZoneList.ZoneCount - 1
            If DmrZoneGroup.ZoneUsable(i) Then
                If iCnt <= 255 Then
                    rZone_List(iCnt) = i : iCnt = iCnt + 1
                End If
            End If
        Next i
        mZoneItemCnt = iCnt
        DmrZoneGrpFace_FillZone = iCnt : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_FillZone  _55  261001_091441")
        DmrZoneGrpFace_FillZone = 0
    End Function
    ''' <summary>
    ''' Reverse lookup of FillZone's table; -1 when the zone is not listed, for instance because it
    ''' is no longer usable.
    ''' </summary>
    Private Function DmrZoneGrpFace_ZoneItemOf(ByVal iZone As Integer) As Integer
        On Error GoTo Errtrap
        Dim i As Integer
        For i = 0 To mZoneItemCnt - 1
            If rZone_List(i) = iZone Then
                DmrZoneGrpFace_ZoneItemOf = i : Exit Function
            End If
        Next i
        DmrZoneGrpFace_ZoneItemOf = -1
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_ZoneItemOf  _57  261001_091442")
        DmrZoneGrpFace_ZoneItemOf = -1
    End Function
    ''' <summary>
    ''' Refills the group's channel combo with one entry per zone member and keeps rCh_List parallel
    ''' to it. A member with no channel shows as an empty entry, and one with a blank name shows its
    ''' number, so channel 12 shows "#12". Members past the 512th still get a combo entry but no
    ''' table slot.
    ''' </summary>
    Private Function DmrZoneGrpFace_FillCh(ByVal iGrp As Integer, ByVal iZone As Integer) As Integer
        On Error GoTo Errtrap
        Dim i As Integer, iCnt As Integer = 0, iChNo As Integer, strI As String
        Dim cbo As ComboBox
        cbo = ItemOfGrp(iGrp, False)
        cbo.Items.Clear()
        For i = 0 To DmrZoneGroup.MemberCount(iZone) - 1
            iChNo = DmrZoneGroup.MemberChannelNo(iZone, i)
            If iChNo < 1 Then
                cbo.Items.Add("")
            Else
                strI = DmrZoneList.GetChannelName(iChNo)
                If Trim(strI) = "" Then
                    strI = "#" & CStr(iChNo)
                End If
                cbo.Items.Add(strI)
            End If
            If iCnt <= 511 Then
                rCh_List(iGrp, iCnt) = iChNo : iCnt = iCnt + 1
            End If
        Next i
        rCh_Cnt(iGrp) = iCnt
        DmrZoneGrpFace_FillCh = iCnt : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_FillCh  _59  261001_091443")
        DmrZoneGrpFace_FillCh = 0
    End Function
    ''' <summary>
    ''' Position of a channel number in the group's channel table, or -1 when it is absent; if a
    ''' channel repeats, the first match wins.
    ''' </summary>
    Private Function DmrZoneGrpFace_ChItemOf(ByVal iGrp As Integer, ByVal iChNo As Integer) As Integer
        On Error GoTo Errtrap
        Dim i As Integer
        For i = 0 To rCh_Cnt(iGrp) - 1
            If rCh_List(iGrp, i) = iChNo Then
                DmrZoneGrpFace_ChItemOf = i : Exit Function
            End If
        Next i
        DmrZoneGrpFace_ChItemOf = -1
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_ChItemOf  _61  261001_091444")
        DmrZoneGrpFace_ChItemOf = -1
    End Function
    ''' <summary>
    ''' Rebuilds every group's combos and makes DmrZoneGroup's arrays agree with the selection. A
    ''' zone missing from the list is replaced by the first usable zone, and a channel not in the
    ''' zone by the zone's first member. Slots beyond GroupCount are filled too, though hidden.
    ''' </summary>
    Friend Function DatToShow() As Boolean
        On Error GoTo Errtrap
        Dim iGrp As Integer, cboZone As ComboBox, cboCh As ComboBox
        Dim iItem As Integer, iZoneCnt As Integer, iZone As Integer, iChNo As Integer
        If FaceReady = False Then
            DatToShow = False : Exit Function
        End If
        ' The SelectedIndex assignments below change the combos; with this flag set, ZoneChanged
        ' and ChChanged return without acting during the refresh.
        gDmrZGF_bAtShow = True
        iZoneCnt = DmrZoneGrpFace_FillZone()
        For iGrp = 0 To DMRZG_GRP_MAX - 1
            cboZone = ItemOfGrp(iGrp, True)
            cboCh = ItemOfGrp(iGrp, False)
            cboZone.Items.Clear()
            For iItem = 0 To iZoneCnt - 1
                ' Zone names are looked up by one-based number, hence the +1 on the zone index.
                cboZone.Items.Add(DmrZoneList.GetZoneNameText(rZone_List(iItem) + 1))
            Next iItem
            iZone = DmrZoneGroup.ZoneByGroup(iGrp)
            iItem = DmrZoneGrpFace_ZoneItemOf(iZone)
            ' A group whose zone is not listed falls back to position 0, the first usable zone.
            If iItem < 0 Then iItem = 0
            If iItem <= cboZone.Items.Count - 1 Then
                cboZone.SelectedIndex = iItem
            End If
            iZone = DmrZoneGroup.ZoneByGroup(iGrp)
            ' With no usable zones there is nothing to select, so the group is reset to zone 0 and
            ' index 0 with an empty channel combo.
            If iZoneCnt > 0 Then
                iZone = rZone_List(iItem)
            Else
                iZone = -1
            End If
            If iZone < 0 Then
                cboCh.Items.Clear()
                rCh_Cnt(iGrp) = 0
                DmrZoneGroup.ZoneByGroup(iGrp) = 0
                DmrZoneGroup.ChannelIndexByGroup(iGrp) = 0
            Else
                DmrZoneGroup.ZoneByGroup(iGrp) = iZone
                DmrZoneGrpFace_FillCh(iGrp, iZone)
                ' ChannelNoOf already swaps a channel missing from the zone for its first member;
                ' ChItemOf then finds its position, defaulting to 0.
                iChNo = DmrZoneGroup.ChannelNoOf(iGrp)
                iItem = DmrZoneGrpFace_ChItemOf(iGrp, iChNo)
                If iItem < 0 Then iItem = 0
                If iItem <= cboCh.Items.Count - 1 Then
                    cboCh.SelectedIndex = iItem
                End If
                If rCh_Cnt(iGrp) > 0 Then
                    ' The stored index comes from the entry actually selected, so the arrays match
                    ' the combo. Example: entry 2 holding channel 15 stores 14.
                    DmrZoneGroup.ChannelIndexByGroup(iGrp) = rCh_List(iGrp, iItem) - 1
                Else
                    DmrZoneGroup.ChannelIndexByGroup(iGrp) = 0
                End If
            End If
        Next iGrp
        gDmrZGF_bAtShow = False
        DmrZoneGroup.ConfigToBuf() '-- 把模块全局变量内容，保存在文件 buffer 里。
        ShowFace() '-- 可见性等，万一刷新的时候有影响。
        DatToShow = True : Exit Function
Errtrap:
        gDmrZGF_bAtShow = False
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_DatToShow  _63  261001_091445")
        DatToShow = False
    End Function
    ''' <summary>
    ''' Its left edge sits DMRZGF_GAP_X past the grid's right edge, and the tops line up.
    ''' </summary>
    Friend Function PlaceFace() As Boolean
        On Error GoTo Errtrap
        frmDmrZoneList.gbDmrZoneList_0000.Left = frmDmrZoneList.dgvDmrZoneList_0002.Left + frmDmrZoneList.dgvDmrZoneList_0002.Width + DMRZGF_GAP_X
        frmDmrZoneList.gbDmrZoneList_0000.Top = frmDmrZoneList.dgvDmrZoneList_0002.Top
        PlaceFace = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_Place  _65  261001_091446")
        PlaceFace = False
    End Function
    ''' <summary>
    ''' An out-of-range selection is read as position 0. SetZone stores the zone and its first
    ''' channel. The channel combo is then refilled with the flag set so its reset is ignored, and
    ''' the first entry is selected and stored before the buffer is rewritten.
    ''' </summary>
    Friend Function ZoneChanged(ByVal iGrp As Integer) As Boolean
        On Error GoTo Errtrap
        Dim cboGCh As ComboBox
        Dim iItemZone As Integer, iZone As Integer, iChNo As Integer
        If FaceReady = False Then
            ZoneChanged = False : Exit Function
        End If
        If gDmrZGF_bAtShow Then
            ZoneChanged = False : Exit Function
        End If
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            ZoneChanged = False : Exit Function
        End If
        iItemZone = ItemOfGrp(iGrp, True).SelectedIndex '-- 本组新的区
        If iItemZone < 0 Or iItemZone > mZoneItemCnt - 1 Then
            iItemZone = 0
        End If
        ' The clamp above cannot help when no zones are listed, so the handler stops here.
        If mZoneItemCnt < 1 Then
            ZoneChanged = False : Exit Function
        End If
        iZone = rZone_List(iItemZone)
        '-- 1) 设置新区到分组
        If DmrZoneGroup.SetZone(iGrp, iZone) = False Then
            ZoneChanged = False : Exit Function
        End If
        gDmrZGF_bAtShow = True  '-- 在接收本改变的过程里，不再被调它变量内容的动作。
        DmrZoneGrpFace_FillCh(iGrp, iZone)
        cboGCh = ItemOfGrp(iGrp, False)
        If cboGCh.Items.Count > 0 Then cboGCh.SelectedIndex = 0
        If rCh_Cnt(iGrp) > 0 Then
            iChNo = rCh_List(iGrp, 0)
            DmrZoneGroup.SetChannelNo(iGrp, iChNo)
        End If
        gDmrZGF_bAtShow = False
        DmrZoneGroup.ConfigToBuf() '-- 把模块全局变量内容，保存在文件 buffer 里。
        ZoneChanged = True : Exit Function
Errtrap:
        gDmrZGF_bAtShow = False
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_ZoneChanged  _67  261001_091447")
        ZoneChanged = False
    End Function
    ''' <summary>
    ''' Maps the selected position to a channel number through rCh_List and stores it. SetChannelNo
    ''' refuses a channel outside the group's zone and leaves the arrays unchanged, and the buffer
    ''' is rewritten either way.
    ''' </summary>
    Friend Function ChChanged(ByVal iGrp As Integer) As Boolean
        On Error GoTo Errtrap
        Dim iItemCh As Integer, iChNo As Integer
        If FaceReady = False Then
            ChChanged = False : Exit Function
        End If
        If gDmrZGF_bAtShow Then
            ChChanged = False : Exit Function
        End If
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            ChChanged = False : Exit Function
        End If
        iItemCh = ItemOfGrp(iGrp, False).SelectedIndex
        If iItemCh < 0 Or iItemCh > rCh_Cnt(iGrp) - 1 Then
            iItemCh = 0
        End If
        If rCh_Cnt(iGrp) < 1 Then
            ChChanged = False : Exit Function
        End If
        iChNo = rCh_List(iGrp, iItemCh)
        DmrZoneGroup.SetChannelNo(iGrp, iChNo)
        DmrZoneGroup.ConfigToBuf() '-- 把模块全局变量内容，保存在文件 buffer 里。
        ChChanged = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrpFace->DmrZoneGrpFace_ChChanged  _69  261001_091448")
        ChChanged = False
    End Function
End Module
