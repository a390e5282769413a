' Manages a zone table held in the byte image gbytMcuFlash, at offsets from PoolFirstAddress. The
' table has three parts: a pool of two-byte channel-number slots, a table of 32-byte zone records,
' and a 32-byte header closed by a CRC16. LoadZonesFromMemory parses the records into the parallel
' Zone* arrays and derives each zone's first slot. One zone at a time is selected with SelectZone,
' which copies its members into SelectedMembers; member edits then change both that copy and the
' pool. After structural changes, CompactPool repacks the pool in zone order, and WriteZoneRecords
' or WriteConfigToBuffer rewrite every record and then the header. The file also holds a message
' filter that forwards one window message for an open combo box list to a hover handler.
Option Compare Text
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Watches window messages for the combo box on frmDmrDigAlarm while its list is open, without ever
''' consuming one.
''' </summary>
Friend Class DropDownMessageFilter
    Implements System.Windows.Forms.IMessageFilter

    ''' <summary>
    ''' Acts only when three things hold: the message number is 512, cboDmrDigAlarm_1000 is dropped
    ''' down, and the message's window handle equals the one GetComboBoxHandle returns for that box.
    ''' All other messages pass untouched.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        If m.Msg = 512 Then
            If frmDmrDigAlarm.cboDmrDigAlarm_1000.DroppedDown Then
                If m.HWnd = DmrDigAlarmModule.GetComboBoxHandle(frmDmrDigAlarm.cboDmrDigAlarm_1000) Then
                    ' Shift binds tighter than And in Visual Basic, so this passes the upper 16
                    ' bits of LParam; e.g. &H00420010 gives &H42.
                    DmrDigAlarmModule.HoverDropItem(m.HWnd, m.LParam.ToInt32 >> 16 And &HFFFF)
                End If
            End If
        End If
        ' Returning False lets the message continue to its window, so the filter observes input
        ' but never blocks it.
        Return False
    End Function
End Class

Friend Module DmrZoneList
    '*** modDmrZoneList.bas ***
    '* 功能 : 数字带日本区域设置 区域清单管理
    '*-------------------------------------------------------------------------
    '*-------------------------------------------------------------------------

    '→LoadExtConfig中にモード合わせ

    Friend PoolFirstAddress As Integer = 5697536  '0x570000  CPSフラッシュ列 データ設定モード
    ''' <summary>
    ''' Once True, LoadPoolAddress returns at once, so the INI value is read only while this flag is
    ''' still False.
    ''' </summary>
    Friend PoolAddressLoaded As Boolean = False   '(再取得なし)True:再取得済

    ''' <summary>
    ''' Fallback pool base, used when the INI value is missing, is rejected, or raises an error
    ''' while being read.
    ''' </summary>
    Public Const DMRZL_POOL_FIR_DEF As Integer = &H570000   'デフォルトの5.7MB

    ''' <summary>
    ''' Offsets from PoolFirstAddress: the member pool spans 0 to &amp;H2FFF (&amp;H3000 bytes,
    ''' which is &amp;H1800 two-byte slots). Zone records span &amp;H3000 to &amp;H3FFF (&amp;H80
    ''' records of &amp;H20 bytes fill it exactly), and the header starts at &amp;H4000.
    ''' </summary>
    Public Const DMRZL_OFS_POOL_LAST As Integer = &H2FFF     '基本変わらず
    Public Const DMRZL_OFS_REC_FIR As Integer = &H3000
    Public Const DMRZL_OFS_REC_LAST As Integer = &H3FFF
    Public Const DMRZL_OFS_HDR_FIR As Integer = &H4000

    Public Const DMRZL_REC_LEN As Integer = &H20   '0x20
    Public Const DMRZL_ZONE_MAX As Integer = &H80
    ''' <summary>
    ''' Pool capacity in slots: the &amp;H3000-byte pool divided by two bytes per slot. Every
    ''' capacity check below compares against this value.
    ''' </summary>
    Public Const DMRZL_POOL_SLOT_MAX As Integer = &H1800
    ''' <summary>
    ''' Hard ceiling for members per zone. It is also the length of SelectedMembers and the clamp
    ''' applied to counts read from records.
    ''' </summary>
    Public Const DMRZL_MEMBER_MAX As Integer = 199
    ''' <summary>
    ''' Marker byte: a zone record is live only if its last byte holds this value, and the header's
    ''' first byte must hold it too.
    ''' </summary>
    Public Const DMRZL_FLAG As Integer = &H5A

    '区域レコード長 0x20バイト
    Private Const DMRZL_OFF_NAME As Integer = &H0    '区域名 16バイト
    ''' <summary>
    ''' Record layout: 16 name bytes at 0, member count as a little-endian word at &amp;H10, first
    ''' slot index as a word at &amp;H12, one control-channel byte at &amp;H14, and the marker at
    ''' &amp;H1F. Bytes in between are written as &amp;HFF.
    ''' </summary>
    Private Const DMRZL_OFF_N As Integer = &H10            '先頭サイズ(Word)サイズ0は非登録エリアとみなす)
    Private Const DMRZL_OFF_START As Integer = &H12
    Private Const DMRZL_OFF_VFO As Integer = &H14
    'NO STAMP
    Private Const DMRZL_OFF_FLAG As Integer = &H1F         '区域レコードフラグ（5a）

    Public Const DMRZL_NAME_CHAR_CNT As Integer = &H10

    '区域編集中用変数
    Public ZoneNames() As String
    ''' <summary>
    ''' These arrays stay Nothing until LoadZonesFromMemory sizes them to &amp;H80 entries, so every
    ''' other routine needs that call first. They are indexed by 0-based zone number, and only the
    ''' first ZoneCount entries are live.
    ''' </summary>
    Public ZoneMemberCounts() As Integer   'メンバー数(Word,0の場合は空エリアを示す)
    ''' <summary>
    ''' Counted in slots, not bytes. Starts are kept in zone order so that zone i ends where zone
    ''' i+1 begins.
    ''' </summary>
    Public ZoneSlotStarts() As Integer   '区域プール内オフセット
    Public ZoneVfos() As Integer   'Control Channel ID(1Bytes)
    ''' <summary>
    ''' Working copy of the selected zone's channel numbers, filled by SelectZone. AddMember,
    ''' DeleteMember and MoveMember change it and the pool together, and WriteZoneMembers copies it
    ''' into other zones.
    ''' </summary>
    Public SelectedMembers() As Integer   '作業用

    'グローバル制御・管理用

    'でフォルトな区域数
    '拡張設定より設定
    Public MaxZoneCount As Integer = 8
    ''' <summary>
    ''' Set by LoadExtConfig. MaxMemberCount also goes into the header and bounds AddMember and
    ''' IsPoolCapacityOk.
    ''' </summary>
    Public MaxMemberCount As Integer = 199   '区域内最大成員数
    Public ChannelCount As Integer = 199   'Ch数
    Public VfoCount As Integer = 1   'VFO区域 メンバー数（0:VFO区域なし 1:内部処理wariai固定）

    Public IsConfigLoaded As Boolean = False     '区域情報読込済フラグ
    ''' <summary>
    ''' Set by LoadZonesFromMemory to True when the header in the image fails IsHeaderValid.
    ''' </summary>
    Public HeaderStale As Boolean = False     '区域編集操作済フラグ

    '区域プールからの取出概数（検査用）
    Public ZoneCount As Integer = 0  '区域 計
    ''' <summary>
    ''' Cached slot total. GetUsedSlotCount, RebuildSlotOffsets, LoadZonesFromMemory and CompactPool
    ''' set it; ShiftPoolTail and AddMember add to it.
    ''' </summary>
    Public UsedSlotCount As Integer = 0 '区域員数 履計

    '編集中の区域関連情報
    Public SelectedZone As Integer = -1  '編集区域番号 (0～DMRZL_ZONE_MAX-1,-1:区域未決定)
    Public SelectedMemberCount As Integer = 0


    ''' <summary>
    ''' Reads four limits from the DMR_ExtSet INI section. A non-numeric value keeps the current
    ''' setting, and each result is then range-checked: a zone count outside 1..&amp;H80 becomes
    ''' &amp;H80 (not the initial 8), a member count outside 1..199 becomes 199, a channel count
    ''' below 1 becomes 199, and a negative VFO count becomes 0.
    ''' </summary>
    Friend Function LoadExtConfig() As Boolean
        '↓参考 DMREXT_Read()[modDmrExtSet]

        Dim e_GetStr As String
        On Error GoTo ErrEnd

        e_GetStr = ReadIni("DMR_ExtSet", "DmrZone_MaxCnt")
        If IsNumeric(e_GetStr) Then MaxZoneCount = CInt(e_GetStr)
        ' Example: DmrZone_MaxCnt=200 first sets 200, then this line replaces it with 128.
        If MaxZoneCount < 1 OrElse MaxZoneCount > DMRZL_ZONE_MAX Then MaxZoneCount = DMRZL_ZONE_MAX

        e_GetStr = ReadIni("DMR_ExtSet", "DmrZone_MemberMax")
        If IsNumeric(e_GetStr) Then MaxMemberCount = CInt(e_GetStr)
        If MaxMemberCount < 1 OrElse MaxMemberCount > DMRZL_MEMBER_MAX Then MaxMemberCount = DMRZL_MEMBER_MAX

        e_GetStr = ReadIni("DMR_ExtSet", "DmrZone_ChNum")
        If IsNumeric(e_GetStr) Then ChannelCount = CInt(e_GetStr)
        ' Only a lower bound is enforced here; larger channel counts are kept as read.
        If ChannelCount < 1 Then ChannelCount = DMRZL_MEMBER_MAX

        e_GetStr = ReadIni("DMR_ExtSet", "DmrZone_VfoNum")
        If IsNumeric(e_GetStr) Then VfoCount = CInt(e_GetStr)
        If VfoCount < 0 Then VfoCount = 0

        LoadExtConfig = True
        Exit Function

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_Get_ExtCfg  261001_091449")
        LoadExtConfig = False

    End Function

    '*------------------------------------------------
    '* Discription    :	区域設定データのCRC16を計算する関数
    '* Parameter      : int i_addr	(in) 計算の開始アドレス
    '*                  int len	(in) 計算の対象サイズ
    '* Return         : CRC16
    '* Note           :	
    '*------------------------------------------------
    Friend Function ComputeCrc16(ByVal iAddr As Integer, ByVal iLen As Integer) As Integer
        ' Bitwise CRC16 over iLen bytes of gbytMcuFlash starting at iAddr. The register starts at
        ' &HFFFF; each byte is XORed into the high byte, then shifted eight times with polynomial
        ' &H1021 XORed in whenever the top bit was set. There is no final XOR. The masks keep the
        ' value at 16 bits, since Integer shifts would otherwise carry bits past bit 15.
        On Error GoTo ErrEnd

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim c_hit As Integer = &HFFFF

        For i = 0 To iLen - 1
            k = gbytMcuFlash(iAddr + i)
            ' Moves the data byte into bits 8 to 15 so the top-bit test below consumes it most
            ' significant bit first.
            c_hit = c_hit Xor (k << 8)
            For j = 1 To 8
                If (c_hit And &H8000) <> 0 Then
                    c_hit = ((c_hit << 1) Xor &H1021) And &HFFFF
                Else
                    c_hit = (c_hit << 1) And &HFFFF
                End If
            Next j
        Next

        ComputeCrc16 = c_hit And &HFFFF
        Exit Function

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_Crc16  261001_091450")
        ComputeCrc16 = 0

    End Function

    '*------------------------------------------------
    '* Discription :	開始アドレスを取得する関数
    '* Parameter   : 
    '* Return      : 
    '* Note        :	拡張設定のキャッシュも含む
    '*------------------------------------------------
    Friend Function LoadPoolAddress() As Boolean
        '↓参考 DMRZL_Get_FirAddr()[modDmrZoneList_Ext.bas]

        Dim i_RtnValue As Integer
        ' Resolves PoolFirstAddress from DmrZone_FirAddr on the first call only. The value is used
        ' only if three conditions hold: it is not the text Error (compared case-insensitively
        ' under Option Compare Text), it is exactly eight characters long, and TryParseHex accepts
        ' it with the limit 16777215. Otherwise the default is used, including when an error is
        ' raised, which also returns False.
        Dim e_GetStr As String
        On Error GoTo ErrEnd

        '一度再取得すると以降は再取得不可とする
        If PoolAddressLoaded = True Then
            LoadPoolAddress = True
            Exit Function
        End If

        ' Setting the flag before reading means a rejected or failing read is not retried.
        PoolAddressLoaded = True
        e_GetStr = ReadIni("DMR_ExtSet", "DmrZone_FirAddr")
        If e_GetStr <> "Error" Then
            If Len(e_GetStr) = 8 Then
                If TryParseHex(e_GetStr, i_RtnValue, 16777215) Then
                    PoolFirstAddress = i_RtnValue
                    LoadPoolAddress = True
                    Exit Function
                End If
            End If
        End If

        PoolFirstAddress = DMRZL_POOL_FIR_DEF
        LoadPoolAddress = True
        Exit Function

ErrEnd:
        PoolFirstAddress = DMRZL_POOL_FIR_DEF
        LoadPoolAddress = False

    End Function

    '区域プールスロットのクラスタ内オフセット(Byte単位)
    Friend Function GetSlotAddress(ByVal iSlot As Integer) As Integer
        ' Each slot is a little-endian word, so slot n lies at base + 2n; e.g. slot 5 with the
        ' default base is &H57000A.
        Call LoadPoolAddress()
        GetSlotAddress = PoolFirstAddress + (iSlot * 2)
    End Function

    '区域レコードのクラスタ内オフセット(Byte単位)
    Friend Function ZoneRecordAddress(ByVal iZone As Integer) As Integer
        Call LoadPoolAddress()
        ' Example: zone 2 with the default base is &H570000 + &H3000 + 2 * &H20 = &H573040.
        ZoneRecordAddress = PoolFirstAddress + DMRZL_OFS_REC_FIR + (iZone * DMRZL_REC_LEN)
    End Function

    '区域設定データの内容チェックを行い、成員最大数が決まるテーブル問題が無い事を保証する関数
    Friend Function IsPoolCapacityOk() As Boolean
        '↓参考 DMRZL_Product_Check()[modDmrZoneList_Ext.bas]

        Dim i_ZoneNum As Integer
        ' Checks the worst case, in which every zone fills to MaxMemberCount. With 199 members, 30
        ' zones need 5970 slots and pass, while 31 zones need 6169 and exceed the 6144-slot pool.
        On Error GoTo Err_End

        i_ZoneNum = ZoneCount
        ' Treats an empty list as one zone, so the member limit alone must still fit.
        If i_ZoneNum < 1 Then i_ZoneNum = 1
        ' CLng widens the product so it cannot overflow Integer before the comparison.
        If CLng(i_ZoneNum) * MaxMemberCount > DMRZL_POOL_SLOT_MAX Then
            IsPoolCapacityOk = False
            Exit Function
        End If

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CheckProduct  261001_091451")
        IsPoolCapacityOk = False
    End Function

    ' 現在の区域一覧より、pool内で使われている件数を返す関数
    Friend Function GetUsedSlotCount() As Integer
        '↓参考 DMRZL_UsedSlot_Cnt()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Sums the member counts of live zones only, clamps the total to the pool size, and also
        ' stores it in UsedSlotCount. Callers therefore get a value recomputed from the counts
        ' rather than the cached one.
        Dim cnt As Long
        On Error GoTo Err_End

        cnt = 0
        For i = 0 To ZoneCount - 1
            cnt += ZoneMemberCounts(i)
        Next
        If cnt > DMRZL_POOL_SLOT_MAX Then cnt = DMRZL_POOL_SLOT_MAX
        UsedSlotCount = CInt(cnt)
        GetUsedSlotCount = CInt(cnt)
        Exit Function

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_UsedSlotCnt  261001_091452")
        GetUsedSlotCount = 0
    End Function

    ' 現在の区域においてメンバー情報の保持されている開始位置 (Data偏集画面用)
    Friend Function RebuildSlotOffsets() As Boolean
        '↓参考 DMRZL_GetMapping()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Assigns each zone's start as the running total of the counts before it; e.g. counts 3,
        ' 0, 5 give starts 0, 3, 3 and a total of 8. It walks all &H80 entries, so counts in
        ' unused entries also add to the total.
        Dim n As Integer
        On Error GoTo Err_End

        n = 0
        For i = 0 To DMRZL_ZONE_MAX - 1
            ZoneSlotStarts(i) = n
            n += ZoneMemberCounts(i)
        Next
        UsedSlotCount = n
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_GetMapping  261001_091453")
        Return False
    End Function

    ' 現在のバッファに書かれている区域DBの情報を一覧にして格納する
    Friend Function LoadZonesFromMemory() As Boolean
        '↓参考 DMRZL_BufToCfg()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Rebuilds the in-memory list from the image. Arrays are reallocated, which drops any
        ' edits not yet written. Records are read in order until the first one without the marker,
        ' or until MaxZoneCount is reached. Starts are recomputed from the counts, and the
        ' selection is cleared.
        Dim ofsp As Integer
        Dim cntTmp As Integer
        Dim n As Integer
        On Error GoTo Err_End

        '共通領域の作成
        ReDim ZoneNames(DMRZL_ZONE_MAX - 1)
        ReDim ZoneMemberCounts(DMRZL_ZONE_MAX - 1)
        ReDim ZoneSlotStarts(DMRZL_ZONE_MAX - 1)
        ReDim ZoneVfos(DMRZL_ZONE_MAX - 1)
        ReDim SelectedMembers(DMRZL_MEMBER_MAX - 1)

        ZoneCount = 0
        For i = 0 To MaxZoneCount - 1
            ofsp = ZoneRecordAddress(i)
            '終端検出
            If gbytMcuFlash(ofsp + DMRZL_OFF_FLAG) <> DMRZL_FLAG Then
                ' The first unmarked record ends the list, so any marked records after it are
                ' ignored.
                Exit For
            End If
            '区域名
            ZoneNames(i) = DatToShowInfo(ofsp + DMRZL_OFF_NAME, DMRZL_NAME_CHAR_CNT)
            'N
            cntTmp = gbytMcuFlash(ofsp + DMRZL_OFF_N) + (gbytMcuFlash(ofsp + DMRZL_OFF_N + 1) * &H100)
            ' The count is a little-endian word; e.g. bytes &H05, &H01 give 261, which the next
            ' line clamps to 199.
            If cntTmp < 0 Then cntTmp = 0
            If cntTmp > DMRZL_MEMBER_MAX Then cntTmp = DMRZL_MEMBER_MAX
            ZoneMemberCounts(i) = cntTmp
            'Control Channel ID(1Bytes)
            ZoneVfos(i) = gbytMcuFlash(ofsp + DMRZL_OFF_VFO)
            '実態カウント
            ZoneCount = i + 1
        Next

        ' Stored start words are not read; starts are always derived in packed order, and the next
        ' record write stores these derived values.
        n = 0
        For i = 0 To ZoneCount - 1
            ZoneSlotStarts(i) = n
            n += ZoneMemberCounts(i)
        Next
        UsedSlotCount = n
        '編集中の区域関連情報を初期化
        SelectedZone = -1
        SelectedMemberCount = 0
        IsConfigLoaded = True
        ' Must run after ZoneCount is final, because the header check compares the stored zone
        ' count with it.
        HeaderStale = Not IsHeaderValid()
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_BufToCfg  261001_091454")
        IsConfigLoaded = False
        Return False
    End Function

    '指定区域以降の区域（スロットに属する）を数Slot分後にずらす
    Friend Function ShiftPoolTail(ByVal iFromZone As Integer, ByVal iSlots As Integer) As Boolean
        '↓参考 DMRZL_ShiftTail()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Opens a gap of iSlots slots right after zone iFromZone's members by moving every later
        ' slot up, then advances the later zones' starts by the same amount. It reads the used
        ' total from the current counts, so callers must call it before changing ZoneMemberCounts.
        ' A zero or negative iSlots, or the last zone, returns True with nothing moved.
        Dim n As Integer
        Dim lngPtr As Integer
        On Error GoTo Err_End

        If iSlots <= 0 Then Return True
        If iFromZone < 0 OrElse iFromZone > ZoneCount - 1 Then Return False
        If iFromZone >= ZoneCount - 1 Then Return True

        Call LoadPoolAddress()
        'プールのシフト
        n = ZoneSlotStarts(iFromZone) + ZoneMemberCounts((iFromZone))
        ' Copies from the highest used slot downward, so overlapping source slots are read before
        ' they are overwritten. Example: zone 0 holds slots 0-2, 8 slots are used, shift 1: slots
        ' 7..3 move to 8..4, zone 1's start goes from 3 to 4, and slot 3 keeps its old value until
        ' the caller writes it.
        For x As Integer = GetUsedSlotCount() - 1 To n Step -1
            lngPtr = PoolFirstAddress + (x * 2)
            gbytMcuFlash(lngPtr + iSlots * 2) = gbytMcuFlash(lngPtr)
            gbytMcuFlash(lngPtr + iSlots * 2 + 1) = gbytMcuFlash(lngPtr + 1)
        Next
        'mapping更新
        For i = iFromZone + 1 To ZoneCount - 1
            ZoneSlotStarts(i) += iSlots
        Next
        UsedSlotCount += iSlots
        '終了
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_ShiftTail  261001_091455")
        Return False
    End Function

    ' メンバー情報がプール内で虫食い状態にならないように詰める
    Friend Function CompactPool() As Boolean
        '↓DMRZL_CompactPool()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Repacks every live zone's members contiguously from slot 0 in zone order. Each zone is
        ' read from its current start and count, then the starts and UsedSlotCount are updated.
        ' Raising a count beforehand, as CopyToZone and CopyToAllZones do, copies whatever
        ' followed in the old layout into the extra slots, to be overwritten afterwards.
        Dim j As Integer
        Dim p_FromOfs As Integer '元 値のオフセット
        Dim ptr As Integer
        Dim wrk As Integer
        On Error GoTo Err_End

        Call LoadPoolAddress()

        ' Snapshot of the whole &H3000-byte pool, so old positions can still be read after the
        ' pool is overwritten below.
        Dim memAll((DMRZL_OFS_REC_FIR - 1)) As Byte

        'メンバー情報を保持しているスロットをローカルバッファにコピー
        For i = 0 To DMRZL_OFS_POOL_LAST
            memAll(i) = gbytMcuFlash(PoolFirstAddress + i)
        Next
        ' メンバー情報領域をクリア(一応) 0xffffでクリア
        For ptr = PoolFirstAddress To PoolFirstAddress + DMRZL_OFS_POOL_LAST Step 2
            ' After this fill, slots past the new used total read as &HFFFF.
            gbytMcuFlash(ptr) = &HFF
            gbytMcuFlash(ptr + 1) = &HFF
        Next
        'プール上に圧縮して書き戻し
        ptr = 0
        For i = 0 To ZoneCount - 1
            p_FromOfs = ZoneSlotStarts(i)
            For j = 0 To ZoneMemberCounts(i) - 1
                ' Reassembles each old slot as a little-endian word (e.g. &H0C, &H00 gives channel
                ' 12) and writes it to slot ptr in the same byte order.
                wrk = memAll((((p_FromOfs + j) * 2)))
                wrk += (memAll((p_FromOfs + j) * 2 + 1)) * &H100
                gbytMcuFlash(GetSlotAddress(ptr)) = CByte(wrk Mod &H100)
                gbytMcuFlash(GetSlotAddress(ptr) + 1) = CByte(wrk \ &H100)
                ptr += 1
            Next
            ' After the inner loop, ptr is one past this zone's last slot, so subtracting the
            ' count gives its new start. A zone with no members gets the current ptr.
            ZoneSlotStarts(i) = ptr - ZoneMemberCounts(i)
        Next
        UsedSlotCount = ptr
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CompactPool  261001_091456")
        Return False
    End Function

    '区域一覧の内容を全てRaw領域に書き込む
    Friend Function WriteZoneRecords() As Boolean
        '↓参考 DMRZL_SyncRecords()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Rewrites all &H80 records from the zone arrays. Each live record is filled with &HFF,
        ' then given its name, count, start, control-channel byte and marker. Records past
        ' ZoneCount are wiped, so a later load stops at ZoneCount. The header is rebuilt last so
        ' its zone count and CRC match.
        Dim j As Integer
        Dim ofsp As Integer
        On Error GoTo Err_End

        For i = 0 To ZoneCount - 1
            ofsp = ZoneRecordAddress(i)
            ' 区域レコードをクリア
            For j = 0 To DMRZL_OFF_FLAG
                gbytMcuFlash(ofsp + j) = &HFF
            Next
            ShowInfoToDat(ZoneNames(i), ofsp + DMRZL_OFF_NAME, DMRZL_NAME_CHAR_CNT, DMRZL_ZONE_MAX)
            '区域内成員数(N)
            gbytMcuFlash(ofsp + DMRZL_OFF_N) = CByte(ZoneMemberCounts(i) Mod &H100)
            gbytMcuFlash(ofsp + DMRZL_OFF_N + 1) = CByte(ZoneMemberCounts(i) \ &H100)
            '先頭slot番号
            gbytMcuFlash(ofsp + DMRZL_OFF_START) = CByte(ZoneSlotStarts(i) Mod &H100)
            gbytMcuFlash(ofsp + DMRZL_OFF_START + 1) = CByte(ZoneSlotStarts(i) \ &H100)
            'Control Channel ID(1Bytes)
            gbytMcuFlash(ofsp + DMRZL_OFF_VFO) = CByte(ZoneVfos(i) And &HFF)
            '区域レコードフラグ
            gbytMcuFlash(ofsp + DMRZL_OFF_FLAG) = DMRZL_FLAG
        Next

        '未設定部分をクリア
        For i = ZoneCount To DMRZL_ZONE_MAX - 1
            ' Wiping the marker byte here is what removes a zone beyond ZoneCount from the image.
            ofsp = ZoneRecordAddress(i)
            For j = 0 To DMRZL_OFF_FLAG
                gbytMcuFlash(ofsp + j) = &HFF
            Next
        Next

        WriteHeader()

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_SyncRecords  261001_091457")
        Return False
    End Function

    ' 区域設定データ枠を作り直す
    Friend Function WriteHeader() As Boolean
        '↓参考 DMRZL_SyncHeader()[modDmrZoneList_Ext.bas]
        Dim i_orgs As Integer
        ' Rebuilds the header at base + &H4000. Byte 0 holds the marker and byte 1 the value 1.
        ' Words at 2, 4 and 6 hold zone count, MaxMemberCount and used slots; bytes 8-9 hold 0 and
        ' &H18; the word at 10 holds FindMaxChannelNo's result; bytes 12-15 hold the same-file
        ' flag; 30-31 hold the CRC of bytes 0-29.
        Dim i As Integer
        Dim i_crc As Integer
        Dim strTmp As String
        On Error GoTo Err_End

        Call LoadPoolAddress()
        i_orgs = PoolFirstAddress + DMRZL_OFS_HDR_FIR

        '未設定部分をクリア
        For i = 0 To DMRZL_OFF_FLAG
            ' Prefills all 32 bytes, so bytes 16 to 29, and 12 to 15 when the INI value is short,
            ' hold &HFF under the CRC.
            gbytMcuFlash(i_orgs + i) = &HFF
        Next
        'Flag
        gbytMcuFlash(i_orgs) = DMRZL_FLAG
        '管理情報(1)
        gbytMcuFlash(i_orgs + 1) = 1
        '区域レコード数(N)
        gbytMcuFlash(i_orgs + 2) = CByte(ZoneCount Mod &H100)
        gbytMcuFlash(i_orgs + 3) = CByte(ZoneCount \ &H100)

        '区域内最大成員数（M)
        gbytMcuFlash(i_orgs + 4) = CByte(MaxMemberCount Mod &H100)
        gbytMcuFlash(i_orgs + 5) = CByte(MaxMemberCount \ &H100)
        '使用スロット数
        gbytMcuFlash(i_orgs + 6) = CByte(GetUsedSlotCount() Mod &H100)
        gbytMcuFlash(i_orgs + 7) = CByte(GetUsedSlotCount() \ &H100)
        '成員数格納形式(X)
        gbytMcuFlash(i_orgs + 8) = 0
        gbytMcuFlash(i_orgs + 9) = &H18       '固定
        '最大Ch番号
        i_crc = DmrChannelModule.FindMaxChannelNo()
        gbytMcuFlash(i_orgs + 10) = CByte(i_crc Mod &H100)
        gbytMcuFlash(i_orgs + 11) = CByte(i_crc \ &H100)

        '同一ファイルフラグis 拡張設定定記述確認 4bytes
        strTmp = ReadIni("DMR_ExtSet", "DMR_SameFileFlag")
        ' Used only when the INI text has at least 17 characters. Characters 10 to 17 are read as
        ' eight hex digits; e.g. a slice 0A1B2C3D writes &H0A, &H1B, &H2C, &H3D to bytes 12 to 15.
        If Len(strTmp) >= 17 Then
            strTmp = Mid(strTmp, 10, 8)
            For i = 0 To 3
                gbytMcuFlash(i_orgs + 12 + i) = CByte(Val("&H" & Mid(strTmp, (i * 2) + 1, 2)))
            Next
        End If
        '区域設定データCRC16
        i_crc = ComputeCrc16(i_orgs, 30)
        ' Computed after every other byte is final, and stored low byte first, as IsHeaderValid
        ' reassembles it.
        gbytMcuFlash(i_orgs + 30) = CByte(i_crc Mod &H100)
        gbytMcuFlash(i_orgs + 31) = CByte(i_crc \ &H100)
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_SyncHeader  261001_091458")
        Return False
    End Function

    '区域設定データ枠が拡張設定画面の内容と一致するか否か確認
    Friend Function IsHeaderValid() As Boolean
        '↓参考 DMRZL_ChkHeader()[modDmrZoneList_Ext.bas]

        Dim i_orgs As Integer
        ' Checks the header in this order: marker, the value 1, the stored CRC against a fresh CRC
        ' of bytes 0 to 29, the four same-file bytes, and the stored zone count. The same-file
        ' check is skipped when the INI value is shorter than 17 characters. The first failing
        ' check returns False; used slots, member limit and channel number are not compared.
        Dim i As Integer
        Dim strTmp As String
        On Error GoTo Err_End

        Call LoadPoolAddress()
        i_orgs = PoolFirstAddress + DMRZL_OFS_HDR_FIR
        'Flag
        If gbytMcuFlash(i_orgs) <> DMRZL_FLAG Then
            IsHeaderValid = False
            Exit Function
        End If
        '管理情報(1)
        If gbytMcuFlash(i_orgs + 1) <> 1 Then
            IsHeaderValid = False
            Exit Function
        End If
        '区域設定データCRC16
        If gbytMcuFlash(i_orgs + 30) + gbytMcuFlash(i_orgs + 31) * &H100 <> ComputeCrc16(i_orgs, 30) Then
            IsHeaderValid = False
            Exit Function
        End If
        '同一ファイルフラグis 拡張設定定記述確認
        strTmp = ReadIni("DMR_ExtSet", "DMR_SameFileFlag")
        If Len(strTmp) >= 17 Then
            strTmp = Mid(strTmp, 10, 8)
            For i = 0 To 3
                If gbytMcuFlash(i_orgs + 12 + i) <> CInt(Val("&H" & Mid(strTmp, (i * 2) + 1, 2))) Then
                    IsHeaderValid = False
                    Exit Function
                End If
            Next
        End If
        ' Placed last because it depends on the in-memory ZoneCount, which LoadZonesFromMemory
        ' sets just before calling this.
        If gbytMcuFlash(i_orgs + 2) + gbytMcuFlash(i_orgs + 3) * &H100 <> ZoneCount Then
            IsHeaderValid = False
            Exit Function
        End If
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_ChkHeader  261001_091459")
        Return False
    End Function

    '区域一覧から区域Bufへ書き戻す
    Friend Function WriteConfigToBuffer() As Boolean
        '↓参考 DMRZL_CfgToBuf()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Commits the in-memory list to the image. It returns False and clears IsConfigLoaded when
        ' the zone count exceeds MaxZoneCount or the worst-case capacity check fails. Otherwise it
        ' saves the working copy into the pool, compacts, rewrites all records and rebuilds the
        ' header.
        Dim ofsp As Integer
        On Error GoTo Err_End

        If ZoneCount > MaxZoneCount Then
            IsConfigLoaded = False
            Return False
        End If
        If Not IsPoolCapacityOk() Then
            IsConfigLoaded = False
            Return False
        End If
        If GetUsedSlotCount() > DMRZL_POOL_SLOT_MAX Then
            IsConfigLoaded = False
            Return False
        End If
        '編集中・区域の成員を一覧領域に書き戻す

        SaveSelectedMembers("")
        'PoolをCompact後MapをRenew
        CompactPool()

        ' SaveSelectedMembers and CompactPool have already run, so the starts written here
        ' describe the packed pool. This loop and the clearing loop below match WriteZoneRecords.
        For i = 0 To ZoneCount - 1
            ofsp = ZoneRecordAddress(i)
            ' 区域レコードをクリア
            For j As Integer = 0 To DMRZL_OFF_FLAG
                gbytMcuFlash(ofsp + j) = &HFF
            Next
            ShowInfoToDat(ZoneNames(i), ofsp + DMRZL_OFF_NAME, DMRZL_NAME_CHAR_CNT, DMRZL_ZONE_MAX)
            '区域内成員数(N)
            gbytMcuFlash(ofsp + DMRZL_OFF_N) = CByte(ZoneMemberCounts(i) Mod &H100)
            gbytMcuFlash(ofsp + DMRZL_OFF_N + 1) = CByte(ZoneMemberCounts(i) \ &H100)
            '先頭slot番号
            gbytMcuFlash(ofsp + DMRZL_OFF_START) = CByte(ZoneSlotStarts(i) Mod &H100)
            gbytMcuFlash(ofsp + DMRZL_OFF_START + 1) = CByte(ZoneSlotStarts(i) \ &H100)
            'Control Channel ID(1Bytes)
            gbytMcuFlash(ofsp + DMRZL_OFF_VFO) = CByte(ZoneVfos(i) And &HFF)
            '区域レコードフラグ
            gbytMcuFlash(ofsp + DMRZL_OFF_FLAG) = DMRZL_FLAG
        Next

        '未設定部分をクリア
        For i = ZoneCount To DMRZL_ZONE_MAX - 1
            ofsp = ZoneRecordAddress(i)
            For j As Integer = 0 To DMRZL_OFF_FLAG
                gbytMcuFlash(ofsp + j) = &HFF
            Next
        Next

        WriteHeader()

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CfgToBuf  261001_111011")
        IsConfigLoaded = False
        Return False
    End Function

    '現在編集中の区域に成員一覧を上書き
    Friend Function SaveSelectedMembers(ByVal strDummy As String) As Boolean
        '↓参考 DMRZL_Set_CurMem()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Writes the working copy back into the pool and sets the zone's count; with nothing
        ' selected it returns True. Growth first shifts later zones by the difference. When the
        ' list shrank or kept its size, nothing shifts: it is written over the zone's first slots,
        ' and the leftover old slots are dropped by the next compaction because the count is
        ' updated.
        Dim ofsp As Integer
        On Error GoTo Err_End

        'Create:同じ情報を区域一覧にコピーする必要アリ
        If SelectedZone < 0 Then Return True

        'レコードをシフト
        ShiftPoolTail(SelectedZone, SelectedMemberCount - ZoneMemberCounts((SelectedZone)))
        'メモリに書かれているSlot領域に追加
        ofsp = GetSlotAddress(ZoneSlotStarts(SelectedZone))
        ' Slot words are written low byte first; e.g. channel 300 becomes &H2C, &H01.
        For i = 0 To SelectedMemberCount - 1
            gbytMcuFlash(ofsp + (i * 2)) = CByte(SelectedMembers(i) Mod &H100)
            gbytMcuFlash(ofsp + (i * 2) + 1) = CByte(SelectedMembers(i) \ &H100)
        Next
        ZoneMemberCounts(SelectedZone) = SelectedMemberCount

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_Get_CurMem  261001_111012")
        Return False
    End Function

    '指定区域を選択、編集中とする
    Friend Function SelectZone(ByVal iZone As Integer) As Boolean

        ' Makes iZone (0-based) the selected zone and loads its members from the pool. An
        ' out-of-range index, including -1, clears the selection and returns False, which
        ' AddDefaultMemberToZone relies on to deselect.
        Dim i As Integer
        Dim ofsp As Integer
        Dim v As Integer
        On Error GoTo Err_End

        If iZone < 0 OrElse iZone > ZoneCount - 1 Then
            SelectedZone = -1
            SelectedMemberCount = 0
            Return False
        End If

        ' Reallocating discards the previous working copy, so edits to the old selection must
        ' already be in the pool.
        ReDim SelectedMembers(DMRZL_MEMBER_MAX - 1)
        '編集中区域を更新
        SelectedZone = iZone
        SelectedMemberCount = ZoneMemberCounts((iZone))
        ofsp = GetSlotAddress(ZoneSlotStarts(iZone))
        For i = 0 To SelectedMemberCount - 1
            v = gbytMcuFlash(ofsp + (i * 2)) + (gbytMcuFlash(ofsp + (i * 2) + 1) * &H100)
            SelectedMembers(i) = v
        Next

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_Select  261001_111013")
        Return False
    End Function

    '新しい区域を一覧に追加
    '戻値:Err:0は以下、 -1:Pool Over, n:追加後の区域数
    Friend Function AddZone() As Integer
        '↓参考 DMRZL_Add()[modDmrZoneList_Ext.bas]
        Dim ptr As Integer
        ' Appends an empty zone. Returns the new zone count (also the 1-based number of the added
        ' zone), 0 when MaxZoneCount is reached or on error, or -1 when the pool has no free slot.
        ' The pool check applies only when some channel exists, because only then is a default
        ' member added.
        On Error GoTo Err_End

        If ZoneCount >= MaxZoneCount Then
            Return 0
        End If

        '成員%Slot検査（成員がいる場合、区域プールの残りを検査する）
        If GetDefaultChannelNo() > 0 AndAlso GetUsedSlotCount() + 1 > DMRZL_POOL_SLOT_MAX Then
            Return -1
        End If

        '初期化
        ptr = ZoneCount
        ' The new zone gets count 0, so compaction gives it a start just past all existing
        ' members.
        ZoneCount += 1
        ZoneMemberCounts(ptr) = 0
        ZoneVfos(ptr) = 0
        ZoneNames(ptr) = ""

        '書き戻し
        CompactPool()
        ' Records are written before the default member is added; a successful AddMember then
        ' writes them again.
        WriteZoneRecords()

        '選択状態
        AddDefaultMemberToZone(ptr)

        Return ptr + 1

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_Add  261001_111014")
        Return 0
    End Function

    '存在していない最小のChannel番号を返す
    Friend Function GetDefaultChannelNo() As Integer
        '↓参考 DMRZL_Def_ChNo()[modDmrZoneList_Ext.bas]

        Dim curch As Integer
        ' Returns the lowest channel from 1 to DmrChannelModule.ChannelCount that IsChannelEmpty
        ' reports as not empty, or 0 when all are empty.
        On Error GoTo Errend

        For curch = 1 To DmrChannelModule.ChannelCount
            If Not DmrChannelModule.IsChannelEmpty(curch) Then
                Return curch
            End If
        Next
        Return 0

Errend:
        ShowErr("modDmrZoneList->DmrZoneList_DefChNo  261001_111015")
        Return 0
    End Function

    '指定区域に登録済の最小Ch番号を成員として追加
    '(LTR/Sel問題は無視)
    Friend Function AddDefaultMemberToZone(ByVal iZone As Integer) As Boolean
        '↓参考 DMRZL_Def_Member()[modDmrZoneList_Ext.bas]

        Dim v As Integer
        ' Adds the lowest non-empty channel to zone iZone (0-based) by selecting that zone
        ' briefly. Returns False for an invalid zone, when no channel exists, or when AddMember
        ' returns any nonzero code.
        Dim prev As Integer
        Dim ret As Integer
        On Error GoTo Err_End

        If iZone < 0 OrElse iZone > ZoneCount - 1 Then
            Return False
        End If

        v = GetDefaultChannelNo()
        If v < 1 Then
            Return False
        End If

        '一旦 対象区域に切り替え、データ追加ののち 元の区域に戻る
        prev = SelectedZone
        Call SelectZone(iZone)
        ret = AddMember(v)
        ' Restores the earlier selection; if nothing was selected, SelectZone(-1) fails and leaves
        ' the selection cleared.
        Call SelectZone(prev)
        If ret <> 0 Then
            Return False
        End If

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_DefMember  261001_111016")
        Return False
    End Function

    '指定区域を区域一覧から削除(行の移動あり）
    Friend Function DeleteZone(ByVal iZoneNo As Integer) As Boolean
        '↓参考 DMRZL_Del()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Removes 1-based zone iZoneNo and moves later zones up one place. An out-of-range number,
        ' or a list of one zone, returns the Boolean default False with no change, so this never
        ' removes the last zone.
        On Error GoTo ErrEnd

        If iZoneNo < 1 OrElse iZoneNo > ZoneCount Then Exit Function
        If ZoneCount <= 1 Then Exit Function
        ' Starts move with their zones, so CompactPool below still finds each remaining zone's
        ' members and skips the deleted zone's slots.
        For i = iZoneNo - 1 To ZoneCount - 2
            ZoneNames(i) = ZoneNames(i + 1)
            ZoneMemberCounts(i) = ZoneMemberCounts(i + 1)
            ZoneVfos(i) = ZoneVfos(i + 1)
            ZoneSlotStarts(i) = ZoneSlotStarts(i + 1)
        Next
        ZoneNames(ZoneCount - 1) = ""
        ZoneMemberCounts(ZoneCount - 1) = 0
        ZoneVfos(ZoneCount - 1) = 0
        ZoneCount -= 1

        '書き戻し
        CompactPool()
        ' Indexes have shifted, so the selection is cleared rather than left pointing at a
        ' different zone.
        SelectedZone = -1
        SelectedMemberCount = 0
        WriteZoneRecords()
        DmrZoneGroup.Revalidate()
        Return True

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_Del  261001_111017")
        Return False
    End Function

    '全区域を区域一覧から削除
    Friend Function ClearZones() As Boolean
        '↓参考 DMRZL_DelAll()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Keeps only zone 0, with its name, members and control-channel byte, and empties every
        ' other entry. Returns False without change when there is at most one zone.
        On Error GoTo ErrEnd

        If ZoneCount <= 1 Then Exit Function
        For i = 1 To DMRZL_ZONE_MAX - 1
            ZoneNames(i) = ""
            ZoneMemberCounts(i) = 0
            ZoneVfos(i) = 0
            ZoneSlotStarts(i) = 0
        Next
        ZoneCount = 1
        ' Zone 0's start is set to slot 0, so compaction reads its members from the front of the
        ' pool.
        ZoneSlotStarts(0) = 0  'Z000
        '書き戻し
        CompactPool()
        SelectedZone = -1
        SelectedMemberCount = 0
        WriteZoneRecords()
        DmrZoneGroup.Revalidate()
        Return True

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_DelAll  261001_111018")
        Return False
    End Function

    '区域名を一覧に格納
    Friend Function SetZoneName(ByVal iZoneNo As Integer, ByVal strName As String) As Boolean
        '↓参考 DMRZL_SetName()[modDmrZoneList_Ext.bas]

        On Error GoTo ErrEnd

        ' An out-of-range number returns False and changes nothing. The new name reaches the image
        ' at once because all records are rewritten.
        If iZoneNo < 1 OrElse iZoneNo > ZoneCount Then Exit Function
        ZoneNames(iZoneNo - 1) = strName
        WriteZoneRecords()
        Return True

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_SetName  261001_111019")
        Return False
    End Function

    '一覧から区域名を取得する
    Friend Function GetZoneNameText(ByVal iZoneNo As Integer) As String
        '↓参考 DMRZL_GetNameText()[modDmrZoneList_Ext.bas]

        On Error GoTo ErrEnd

        If iZoneNo < 1 OrElse iZoneNo > ZoneCount Then Return ""
        '区域名がない場合は 未命名（区域番号）
        If Trim(ZoneNames(iZoneNo - 1)) = "" Then
            ' A name that is empty or only spaces shows as mstrSoftFace(3400) followed by a space
            ' and the zone number; e.g. unnamed zone 4 ends in " 4".
            Return mstrSoftFace(3400) & " " & iZoneNo
        End If
        Return ZoneNames(iZoneNo - 1)

ErrEnd:
        ShowErr("modDmrZoneList->DmrZoneList_GetNameText  261001_111020")
        Return ""
    End Function

    '現在選択中の区域にメンバーを追加する
    Friend Function AddMember(ByVal iChNo As Integer) As Integer
        '↓参考 DMRZL_Member_Add()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Appends channel iChNo to the selected zone, in both the working copy and the pool.
        ' Return codes: 0 added, 1 nothing selected, 2 channel outside
        ' 1..DmrChannelModule.ChannelCount, 3 already in the zone, 4 zone at MaxMemberCount, 5
        ' pool full, 9 on error. Checks run in that order, so a duplicate in a full zone reports
        ' 3.
        Dim p As Integer
        On Error GoTo Err_End

        If SelectedZone < 0 Then Return 1
        If iChNo < 1 OrElse iChNo > DmrChannelModule.ChannelCount Then Return 2

        '重複検出
        For i = 0 To SelectedMemberCount - 1
            If SelectedMembers(i) = iChNo Then Return 3   '区域内に同一Chあり
        Next
        If SelectedMemberCount >= MaxMemberCount Then Return 4   '区域内の成員は満杯
        If GetUsedSlotCount() + 1 > DMRZL_POOL_SLOT_MAX Then Return 5

        ' Must come before the count update, because ShiftPoolTail sizes its move from the current
        ' counts. The move frees the slot after the zone's last member.
        ShiftPoolTail(SelectedZone, 1)
        SelectedMembers(SelectedMemberCount) = iChNo
        SelectedMemberCount += 1
        ZoneMemberCounts(SelectedZone) = SelectedMemberCount
        p = GetSlotAddress(ZoneSlotStarts(SelectedZone))
        ' The new member goes at offset count-1 from the zone start, the slot that was just freed.
        gbytMcuFlash(p + (SelectedMemberCount - 1) * 2) = CByte(iChNo Mod &H100)
        gbytMcuFlash(p + (SelectedMemberCount - 1) * 2 + 1) = CByte(iChNo \ &H100)
        UsedSlotCount += 1
        WriteZoneRecords()
        Return 0

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_MemberAdd  261001_111021")
        Return 9
    End Function

    '現在選択中の区域からメンバーを削除する
    Friend Function DeleteMember(ByVal iMem As Integer) As Boolean
        '↓参考 DMRZL_Member_Del()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Removes member iMem (0-based) from the selected zone; the zone's only member cannot be
        ' removed. The shortened list is written over the zone's slots. Compaction then closes the
        ' one-slot gap at its end, and records and zone groups are refreshed.
        Dim p As Integer
        On Error GoTo Err_End

        If SelectedZone < 0 Then Return False
        If iMem < 0 OrElse iMem > SelectedMemberCount - 1 Then Return False
        If SelectedMemberCount <= 1 Then Return False

        For i = iMem To SelectedMemberCount - 2
            SelectedMembers(i) = SelectedMembers(i + 1)
        Next
        SelectedMemberCount -= 1
        ZoneMemberCounts(SelectedZone) = SelectedMemberCount
        p = GetSlotAddress(ZoneSlotStarts(SelectedZone))
        For i = 0 To SelectedMemberCount - 1
            gbytMcuFlash(p + (i * 2)) = CByte(SelectedMembers(i) Mod &H100)
            gbytMcuFlash(p + (i * 2) + 1) = CByte(SelectedMembers(i) \ &H100)
        Next
        CompactPool()
        WriteZoneRecords()
        DmrZoneGroup.Revalidate()

        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_MemberDel  261001_111022")
        Return False
    End Function

    '現在選択中の区域内でメンバーの順番を入れ替える
    Friend Function MoveMember(ByVal iMem As Integer, ByVal iDir As Integer) As Boolean
        '↓参考 DMRZL_Member_Move()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Swaps member iMem with the member iDir places away; e.g. iMem 2 with iDir -1 swaps
        ' positions 1 and 2. A target outside the list returns False. Counts do not change, so
        ' records are not rewritten.
        Dim target As Integer
        Dim wrk As Integer
        Dim p As Integer
        On Error GoTo Err_End

        If SelectedZone < 0 Then Return False
        If iMem < 0 OrElse iMem > SelectedMemberCount - 1 Then Return False
        target = iMem + iDir
        If target < 0 OrElse target > SelectedMemberCount - 1 Then Return False
        wrk = SelectedMembers(iMem)
        SelectedMembers(iMem) = SelectedMembers(target)
        SelectedMembers(target) = wrk
        p = GetSlotAddress(ZoneSlotStarts(SelectedZone))
        For i = 0 To SelectedMemberCount - 1
            gbytMcuFlash(p + (i * 2)) = CByte(SelectedMembers(i) Mod &H100)
            gbytMcuFlash(p + (i * 2) + 1) = CByte(SelectedMembers(i) \ &H100)
        Next
        CompactPool()
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_MemberMove  261001_111023")
        Return False
    End Function

    '区域内に带Channel範囲を一括追加,戻り値(0以上)は追加数
    '大元
    Friend Function AddChannelRange(ByVal iFrom As Integer, ByVal iTo As Integer) As Integer
        '↓参考 DMRZL_Member_AddRange()[modDmrZoneList_Ext.bas]
        Return AddChannelRangeDetailed(iFrom, iTo, 0, 0, 0)
    End Function

    '区域内に带Channel範囲を一括追加,戻り値(0以上)は追加数
    'AddedCnt	   :正常に追加された数
    'DupCnt       :区域内に既に存在する数
    'MissCnt      :未登録とみなされ追加されなかった数(消失の可能性：無い筈)
    'FullCnt      :区域内成員数 or Slot数が一杯のため追加する事が出来なかった数
    Friend Function AddChannelRangeDetailed(ByVal iFrom As Integer, ByVal iTo As Integer, ByRef iDup As Integer, ByRef iMiss As Integer, ByRef iFull As Integer) As Integer
        '↓参考 DMRZL_Member_AddRangeEx()[modDmrZoneList_Ext.bas]

        Dim i As Integer
        ' Adds each channel from iFrom to iTo through AddMember. Empty channels count in iMiss,
        ' code 3 in iDup, codes 4 and 5 in iFull; codes 1, 2 and 9 count nowhere. Returns -1 for a
        ' bad range. Example: 1 to 5, with channel 2 empty and 3 present, returns 3 with iMiss 1
        ' and iDup 1. AddChannelRange calls this and discards the counts.
        Dim AddedCnt As Integer
        Dim retTmp As Integer
        On Error GoTo Err_End

        '初期化
        iDup = 0
        iMiss = 0
        iFull = 0

        If iFrom < 1 OrElse iTo < iFrom Then Return -1

        AddedCnt = 0
        ' Emptiness is checked first, so an empty channel is reported as missing and never reaches
        ' AddMember.
        For i = iFrom To iTo
            '未登録
            If DmrChannelModule.IsChannelEmpty(i) Then
                iMiss += 1
            Else
                retTmp = AddMember(i)
                If retTmp = 0 Then
                    AddedCnt += 1
                ElseIf retTmp = 3 Then
                    iDup += 1
                ElseIf retTmp = 4 OrElse retTmp = 5 Then
                    iFull += 1
                End If
            End If
        Next

        Return AddedCnt

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_AddRangeEx  261001_111024")
        Return -1
    End Function

    '選択区域内成員数分だけをコピーする
    Friend Function CopyToZone(ByVal iToZoneNo As Integer) As Integer
        '↓参考 DMRZL_CopyToZone()[modDmrZoneList_Ext.bas]

        Dim iDestZone As Integer
        ' Replaces the members of 1-based zone iToZoneNo with the working copy. Returns 0 when
        ' nothing is selected, the target is invalid, or the target is the selected zone itself.
        ' Returns -1 if the pool would overflow and 1 on success.
        On Error GoTo Err_End

        If SelectedZone < 0 Then Return 0
        If iToZoneNo < 1 OrElse iToZoneNo > ZoneCount Then Return 0

        iDestZone = iToZoneNo - 1
        If iDestZone = SelectedZone Then Return 0
        ' Projects the used total after the replacement; e.g. 6100 used, a target holding 10 and a
        ' selection of 60 give 6150, which exceeds 6144, so the result is -1.
        If CLng(GetUsedSlotCount()) - (ZoneMemberCounts(iDestZone)) + SelectedMemberCount > DMRZL_POOL_SLOT_MAX Then Return -1

        'プールに書かれている情報を一旦除去
        ZoneMemberCounts(iDestZone) = SelectedMemberCount

        ' Compaction gives the target exactly SelectedMemberCount slots at a new start;
        ' WriteZoneMembers then overwrites their contents.
        CompactPool()

        WriteZoneMembers(iDestZone)
        WriteZoneRecords()

        Return 1

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CopyToZone  261001_111025")
        Return 0
    End Function

    '選択区域内成員をそのままコピーする
    Friend Function CopyToAllZones() As Integer
        '↓参考 DMRZL_CopyToAll()[modDmrZoneList_Ext.bas]

        Dim lCopy As Integer
        ' Gives every other zone the working copy's members and returns how many zones were
        ' written, ZoneCount - 1. Returns -1 when ZoneCount times the selection size exceeds the
        ' pool; e.g. 40 zones of 160 members need 6400 slots. The selected zone keeps its pool
        ' contents.
        Dim i As Integer
        On Error GoTo Err_End

        If SelectedZone < 0 Then Return 0
        If (CLng(ZoneCount) * SelectedMemberCount) > DMRZL_POOL_SLOT_MAX Then Return -1

        For i = 0 To ZoneCount - 1
            If i <> SelectedZone Then
                ZoneMemberCounts(i) = SelectedMemberCount
            End If
        Next
        ' Counts are raised before compaction so each zone is reserved the right number of slots,
        ' which WriteZoneMembers then fills.
        CompactPool()

        lCopy = 0
        For i = 0 To ZoneCount - 1
            If i <> SelectedZone Then
                WriteZoneMembers(i)
                lCopy += 1
            End If
        Next

        WriteZoneRecords()
        Return lCopy

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CopyToAll  261001_111026")
        Return -1
    End Function

    '指定区域の区域内容を選択中の一覧内容に書き換える
    Friend Function WriteZoneMembers(ByVal iZone As Integer) As Boolean
        '↓参考 DMRZL_WriteZoneMemFromSel()[modDmrZoneList_Ext.bas]
        Dim i As Integer
        ' Copies the first ZoneMemberCounts(iZone) entries of SelectedMembers into the zone's
        ' slots. The count and start must already be set and compacted, or the write runs into the
        ' next zone's slots.
        Dim p As Integer
        Dim ch As Integer
        On Error GoTo Err_End

        p = GetSlotAddress(ZoneSlotStarts(iZone))
        For i = 0 To ZoneMemberCounts(iZone) - 1
            ch = SelectedMembers(i)
            gbytMcuFlash(p + (i * 2)) = CByte(ch Mod &H100)
            gbytMcuFlash(p + (i * 2) + 1) = CByte(ch \ &H100)
        Next
        Return True

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_WriteZoneMemFromSel  261001_111027")
        Return False
    End Function

    '指定区域の指定成員番号に登録されているCh番号を返す(0以上)
    Friend Function GetMemberChannelNo(ByVal iZone As Integer, ByVal iMem As Integer) As Integer
        '↓参考 DMRZL_MemberNo()[modDmrZoneList_Ext.bas]
        Dim ptr As Integer
        On Error GoTo Err_End

        ' Both indexes are 0-based. Out-of-range values exit with the Integer default 0, a value
        ' AddMember never stores since it accepts channels from 1.
        If iZone < 0 OrElse iZone > ZoneCount - 1 Then Exit Function
        If iMem < 0 OrElse iMem > ZoneMemberCounts(iZone) - 1 Then Exit Function
        ptr = GetSlotAddress(ZoneSlotStarts(iZone) + iMem)
        ' Reassembles the little-endian slot word; e.g. &H2C, &H01 gives 300.
        Return gbytMcuFlash(ptr) + (gbytMcuFlash(ptr + 1) * &H100)

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_MemberNo  261001_111028")
        Return 0

    End Function

    'すべての区域から指定Ch番号が入っている成員を削除し詰める
    '※現在の区域選択状態を保持する
    Friend Function CascadeRemoveChannel(ByVal iChNo As Integer) As Integer
        '↓参考 DMRZL_CascadeRemoveCh()[modDmrZoneList_Ext.bas]

        Dim i_Cnt As Integer
        ' Removes channel iChNo from every zone by selecting each zone in turn and deleting the
        ' matching members. Afterwards it restores the earlier selection, or clears it if there
        ' was none. Because DeleteMember refuses a zone's only member, a zone holding just iChNo
        ' keeps it, uncounted. Deletions made before an error are still returned.
        Dim iZone As Integer
        Dim iMem As Integer
        Dim iSaveZone As Integer
        On Error GoTo Err_End

        iSaveZone = SelectedZone
        i_Cnt = 0

        For iZone = 0 To ZoneCount - 1
            SelectZone(iZone)
            ' Walks backward, so deleting an entry, which shifts later entries down, does not skip
            ' the next candidate.
            For iMem = SelectedMemberCount - 1 To 0 Step -1
                If SelectedMembers(iMem) = iChNo Then
                    If DeleteMember(iMem) Then
                        i_Cnt += 1
                    End If
                End If
            Next
        Next

        If iSaveZone >= 0 Then
            SelectZone(iSaveZone)
        Else
            SelectedZone = -1
            SelectedMemberCount = 0
        End If

        Return i_Cnt

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_CascadeRemoveCh  261001_111029")
        Return i_Cnt
    End Function

    '指定Ch番号の名称を返す（使用区域リスト用）
    Friend Function GetChannelName(ByVal iChNo As Integer) As String
        '↓参考 DMRZL_ChName()[modDmrZoneList_Ext.bas]

        On Error GoTo Err_End

        ' Returns an empty string for numbers outside the channel range or for empty channels;
        ' otherwise the name comes from DmrChannelModule.
        If iChNo < 1 OrElse iChNo > DmrChannelModule.ChannelCount Then Return ""
        If DmrChannelModule.IsChannelEmpty(iChNo) Then Return ""
        Return DmrChannelModule.GetChannelName(iChNo)

Err_End:
        ShowErr("modDmrZoneList->DmrZoneList_ChName  261001_111030")
        Return ""
    End Function

End Module
