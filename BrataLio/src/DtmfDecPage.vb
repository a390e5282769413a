' Routes mouse wheel and hover messages to ChannelPage and loads the DMR DTMF decoder page from
' RadioMemory. MouseWheelFilter takes wheel messages while ChannelPage accepts the foreground
' window, and hands the signed wheel delta to ChannelPage while consuming the message.
' ComboHoverFilter watches mouse moves over the open list of one channel combo box and passes the
' pointer's Y position on. The decoder module first fills the form's lists, then copies bytes into
' the controls, clamping bad values in memory before using them; the refresh entry point repeats
' only the copy step, and only after initialization.
Option Strict Off
Option Explicit On

Friend Class MouseWheelFilter
    Implements System.Windows.Forms.IMessageFilter

    Private Const _WM_MOUSEWHEEL As Int32 = &H20A
    ''' <summary>
    ''' Runs before the message reaches its window; returning True removes it, so a wheel step
    ''' handled here is not also delivered to the control under the pointer.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        If m.Msg <> _WM_MOUSEWHEEL Then Return False
        ' Wheel messages are only taken over when ChannelPage.IsOwnWindow accepts the current
        ' foreground window; otherwise they pass through untouched.
        If Not ChannelPage.IsOwnWindow(ChannelPage.GetForegroundHandle()) Then Return False

        ' The wheel delta sits in the high 16 bits of WParam and arrives here as an unsigned word.
        Dim iCtrl As Int32 = m.WParam.ToInt64 >> 16 And &HFFFF
        ' Converts the word to a signed value: one notch toward the user arrives as 65416, and
        ' 65416 - 65535 - 1 gives -120.
        If iCtrl > Short.MaxValue Then iCtrl = iCtrl - UShort.MaxValue - 1
        ' A zero delta is left to normal processing.
        If iCtrl = 0 Then Return False
        ChannelPage.HandleMouseWheel(iCtrl)
        Return True
    End Function

End Class

Friend Class ComboHoverFilter
    Implements System.Windows.Forms.IMessageFilter

    Private Const _WM_MOUSEMOVE As Int32 = &H200
    ''' <summary>
    ''' Only observes: it always returns False, so the mouse move still reaches the list window.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        If m.Msg = _WM_MOUSEMOVE AndAlso frmDmrChannel.cboDmrChannel_1000.DroppedDown AndAlso m.HWnd = ChannelPage.GetComboListHandle(frmDmrChannel.cboDmrChannel_1000) Then
            ' The high word of LParam is the pointer's Y coordinate in the list's client area,
            ' passed along with the list handle.
            ChannelPage.HighlightComboItem(m.HWnd, m.LParam.ToInt32() >> 16 And &HFFFF)
        End If
        Return False
    End Function

End Class

Module DtmfDecPage

''' <summary>
''' Same base address as EncoderBase; the decoder settings live at offsets 45 and 82 to 85 from it,
''' and its three code strings are read through DtmfEncPage.
''' </summary>
Friend DecoderBase As Integer = &H84000
Friend DecoderLimit As Integer = &H84FFF
Friend DecoderInitialized As Boolean = False

''' <summary>
''' Lists must be filled before LoadDecoderSettings sets SelectedIndex, since an index past the item
''' count throws. The GUI lock, suspended layout and option mask count are undone on both the
''' success and error paths so they stay balanced.
''' </summary>
Function InitializeDecoder() As Boolean
    On Error GoTo DmrDtmfDecInitOp_EXIT

    HexParser.GuiLockSetControl2(frmDmrDtmfDec)
    frmDmrDtmfDec.SuspendLayout()
    MultiMainModule.IncrementOptionMask()

    PopulateDecoderLists()
    LoadDecoderSettings()

    MultiMainModule.DecrementOptionMask()
    frmDmrDtmfDec.ResumeLayout(True)
    HexParser.ApplyFormStyle(frmDmrDtmfDec, 3)
    HexParser.GuiLockReleaseControl(frmDmrDtmfDec)

    DecoderInitialized = True
    InitializeDecoder = True
    Exit Function

' Repeats the success-path cleanup; DecoderInitialized stays False, so refreshes keep skipping the
' page.
DmrDtmfDecInitOp_EXIT:
    MultiMainModule.DecrementOptionMask()

    frmDmrDtmfDec.ResumeLayout(True)
    HexParser.ApplyFormStyle(frmDmrDtmfDec, 3)
    HexParser.GuiLockReleaseControl(frmDmrDtmfDec)

    AppLogger.LogError("modDmrDtmfDec->DmrDtmfDecInitOp  261001_110738")
    InitializeDecoder = False
End Function

''' <summary>
''' Reads code slots 2 to 4 as strings, then checks each settings byte before using it as a list
''' index; out-of-range bytes are rewritten in RadioMemory itself, so loading can change the image.
''' </summary>
Function LoadDecoderSettings() As Boolean
    MultiMainModule.IncrementOptionMask()

    frmDmrDtmfDec.txtDmrDtmfDec_0.Text = DtmfEncPage.ReadDtmfEntry(2)
    frmDmrDtmfDec.txtDmrDtmfDec_1.Text = DtmfEncPage.ReadDtmfEntry(3)
    frmDmrDtmfDec.txtDmrDtmfDec_2.Text = DtmfEncPage.ReadDtmfEntry(4)

    'discriminate signaling
    If RadioMemory.Bytes(DecoderBase + 83) > 16 Then RadioMemory.Bytes(DecoderBase + 83) = 0
    ' Index equals the byte: 0 is the Texts(1268) item and 1 to 16 the list texts; a stored 20 was
    ' reset to 0 just above.
    frmDmrDtmfDec.cboDmrDtmfDec_0.SelectedIndex = RadioMemory.Bytes(DecoderBase + 83)
    'sync detect threshold
    If RadioMemory.Bytes(DecoderBase + 82) > 250 Then RadioMemory.Bytes(DecoderBase + 82) = 250
    ' The list holds one text item and then the numbers 1 to 250, so index and value match; 255 is
    ' clamped to 250, the last item, rather than reset to 0.
    frmDmrDtmfDec.cboDmrDtmfDec_1.SelectedIndex = RadioMemory.Bytes(DecoderBase + 82)
    'stun
    If RadioMemory.Bytes(DecoderBase + 84) > 16 Then RadioMemory.Bytes(DecoderBase + 84) = 0
    frmDmrDtmfDec.cboDmrDtmfDec_3.SelectedIndex = RadioMemory.Bytes(DecoderBase + 84)
    'active
    If RadioMemory.Bytes(DecoderBase + 85) > 1 Then RadioMemory.Bytes(DecoderBase + 85) = 0
    ' Only 0 and 1 are valid here; anything larger becomes 0.
    frmDmrDtmfDec.cboDmrDtmfDec_4.SelectedIndex = RadioMemory.Bytes(DecoderBase + 85)

    'translate silence suppression
    If RadioMemory.Bytes(DecoderBase + 45) = 0 Then
        frmDmrDtmfDec.chkDmrDtmfDec_0.Checked = False
    Else
        ' A nonzero byte is normalised to 1 in memory before the box is checked.
        RadioMemory.Bytes(DecoderBase + 45) = 1
        frmDmrDtmfDec.chkDmrDtmfDec_0.Checked = True
    End If

    MultiMainModule.DecrementOptionMask()
    LoadDecoderSettings = True
End Function

''' <summary>
''' BeginUpdate and EndUpdate bracket the filling so the combo boxes are not redrawn once per added
''' item.
''' </summary>
Function PopulateDecoderLists() As Boolean
    Dim cCtrl As Control

    For Each cCtrl In frmDmrDtmfDec.Controls
        If TypeOf cCtrl Is System.Windows.Forms.ComboBox Then CType(cCtrl, System.Windows.Forms.ComboBox).BeginUpdate()
    Next cCtrl

    frmDmrDtmfDec.Text = ResourceStrings.Texts(1257)

    frmDmrDtmfDec.lblDmrDtmfDec_0.Text = ResourceStrings.Texts(1258)
    frmDmrDtmfDec.lblDmrDtmfDec_1.Text = ResourceStrings.Texts(1260)
    frmDmrDtmfDec.lblDmrDtmfDec_2.Text = ResourceStrings.Texts(1259)

    frmDmrDtmfDec.grbDmrDtmfDec_1.Text = ResourceStrings.Texts(1263)

    frmDmrDtmfDec.lblDmrDtmfDec_4.Text = ResourceStrings.Texts(1264)
    frmDmrDtmfDec.lblDmrDtmfDec_5.Text = ResourceStrings.Texts(1265)
    frmDmrDtmfDec.lblDmrDtmfDec_6.Text = ResourceStrings.Texts(1266)
    frmDmrDtmfDec.lblDmrDtmfDec_7.Text = ResourceStrings.Texts(1267)

    frmDmrDtmfDec.chkDmrDtmfDec_0.Text = ResourceStrings.Texts(688)
    frmDmrDtmfDec.lblDmrDtmfDec_8.Text = ResourceStrings.Texts(1546)

    frmDmrDtmfDec.lblDmrDtmfDec_9.Text = ResourceStrings.Texts(1546)

    frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Clear()
    frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Add(ResourceStrings.Texts(1268))
    Dim i As Integer
    ' Item i shows Texts(936 + i), so this list ends with 17 items counting the leading one,
    ' matching the 0 to 16 range LoadDecoderSettings allows.
    For i = 1 To 16
        frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Add(ResourceStrings.Texts(937 + i - 1))
    Next i

    frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Clear()
    frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Add(ResourceStrings.Texts(1268))
    For i = 1 To 16
        frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Add(ResourceStrings.Texts(937 + i - 1))
    Next i

    frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Clear()
    frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Add(ResourceStrings.Texts(1268))
    For i = 1 To 250
        frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Add(CStr(i))
    Next i

    frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Clear()
    frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Add(ResourceStrings.Texts(1276))
    frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Add(ResourceStrings.Texts(1277))

    For Each cCtrl In frmDmrDtmfDec.Controls
        If TypeOf cCtrl Is System.Windows.Forms.ComboBox Then CType(cCtrl, System.Windows.Forms.ComboBox).EndUpdate()
    Next cCtrl

    PopulateDecoderLists = True
End Function

''' <summary>
''' Does nothing until InitializeDecoder has succeeded, because the combo boxes have no items before
''' then, and nothing while ModeGate.ExtFuncEnabled is off.
''' </summary>
Friend Sub RefreshDecoderFromMirror()
    On Error GoTo DmrDtmfDec_RefreshFromMirror_EXIT

    If Not ModeGate.ExtFuncEnabled Then Exit Sub
    If Not DecoderInitialized Then Exit Sub

    LoadDecoderSettings()
    Exit Sub

DmrDtmfDec_RefreshFromMirror_EXIT:
    AppLogger.LogError("modDmrDtmfDec->DmrDtmfDec_RefreshFromMirror  261001_110741")
End Sub
End Module
