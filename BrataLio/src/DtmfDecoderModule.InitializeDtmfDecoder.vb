' Fills the DTMF decoder form's captions and combo-box lists from StringTable, then loads its
' controls from the flash image and stored DTMF strings. Stored bytes that fall outside a combo's
' range are corrected in the image itself. InitializeDtmfDecoder runs this for every model except
' "DMR0". It suspends layout and brackets the populate-then-apply sequence with paired
' IncrementOptMask and DecrementOptMask calls. The order matters: the lists must exist before
' ApplyDtmfDecoderSettings sets SelectedIndex, because setting an index past the item count
' throws.
Option Compare Text
Option Strict Off
Option Explicit On

Module DtmfDecoderModule

    Public Function InitializeDtmfDecoder() As Boolean
        ' Any exception raised while populating or applying jumps to ErrorHandler, and the
        ' function returns False.
        On Error GoTo ErrorHandler

        'DMR0 모델일 때는 실행 안됨
        If (ChannelParameters.ModelCode = "DMR0") Then Return True

        frmDtmfDec.SuspendLayout()

        MultiMain.IncrementOptMask()

        PopulateDtmfDecoderForm()
        ApplyDtmfDecoderSettings()

        MultiMain.DecrementOptMask()

        frmDtmfDec.ResumeLayout(True)

        InitializeDtmfDecoder = True
        Exit Function

' Undoes the same counter step and layout suspension as the normal exit, so a failure does not
' leave them unbalanced.
ErrorHandler:
        MultiMain.DecrementOptMask()
        frmDtmfDec.ResumeLayout(True)
        ErrorHint.ShowErrorHint("modDtmfDec->DtmfDecInitOp")
        InitializeDtmfDecoder = False
    End Function

    ''' <summary>
    ''' Each byte at ConfigFieldN offsets 82 to 85 is checked against the last index of its combo
    ''' before use. An out-of-range byte is rewritten in FlashImage, so the shown selection and the
    ''' stored image stay in agreement.
    ''' </summary>
    Public Function ApplyDtmfDecoderSettings() As Boolean
        MultiMain.IncrementOptMask()

        '코드매칭 확인 및 변경 패치 (확인)
        frmDtmfDec.txtDtmfDec_0.Text = DtmfEncoder.ReadDtmfString(2)
        frmDtmfDec.txtDtmfDec_1.Text = DtmfEncoder.ReadDtmfString(3)
        frmDtmfDec.txtDtmfDec_2.Text = DtmfEncoder.ReadDtmfString(4)

        ' The logic list holds 17 items (a leading entry plus 16), so valid indexes are 0 to 16. A
        ' stored 20, for example, is reset to 0.
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 83) > 16) Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 83) = 0
        End If

        frmDtmfDec.cboDtmfDec_0.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 83)

        ' Unlike the other bytes, this one is clamped rather than reset. This matches the 251
        ' items of the channel list, a leading entry plus 1 to 250, so a stored 255 becomes 250.
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 82) > 250) Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 82) = 250
        End If

        frmDtmfDec.cboDtmfDec_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 82)

        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 84) > 16) Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 84) = 0
        End If

        frmDtmfDec.cboDtmfDec_3.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 84)

        ' The duplex list has only two items, so any value above 1 falls back to 0.
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 85) > 1) Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 85) = 0
        End If

        frmDtmfDec.cboDtmfDec_4.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 85)

        '코드매칭 확인 및 변경 패치 끝

        '사용=체크됨, 미사용=비체크
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 45) = 0) Then
            frmDtmfDec.chkDtmfDec_0.Checked = False
        Else
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 45) = 1
            frmDtmfDec.chkDtmfDec_0.Checked = True
        End If

        MultiMain.DecrementOptMask()

        ApplyDtmfDecoderSettings = True
    End Function

    ''' <summary>
    ''' Sets the form captions and rebuilds all four combo lists. Item 0 of the logic, group and
    ''' channel lists is text 1268. BeginUpdate and EndUpdate cover only combos that are direct
    ''' children of the form, since Controls does not enumerate nested containers.
    ''' </summary>
    Public Function PopulateDtmfDecoderForm() As Boolean
        Dim i As Integer

        For Each ctl As Control In frmDtmfDec.Controls
            If (TypeOf ctl Is ComboBox) Then
                CType(ctl, ComboBox).BeginUpdate()
            End If
        Next

        frmDtmfDec.Text = StringTable.Texts(1257)

        frmDtmfDec.lblDtmfDec_0.Text = StringTable.Texts(1258)
        frmDtmfDec.lblDtmfDec_1.Text = StringTable.Texts(1260)
        frmDtmfDec.lblDtmfDec_2.Text = StringTable.Texts(1259)

        frmDtmfDec.grbDtmfDec_1.Text = StringTable.Texts(1263)

        frmDtmfDec.lblDtmfDec_4.Text = StringTable.Texts(1264)
        frmDtmfDec.lblDtmfDec_5.Text = StringTable.Texts(1265)
        frmDtmfDec.lblDtmfDec_6.Text = StringTable.Texts(1266)
        frmDtmfDec.lblDtmfDec_7.Text = StringTable.Texts(1267)

        frmDtmfDec.chkDtmfDec_0.Text = StringTable.Texts(688)

        frmDtmfDec.lblDtmfDec_8.Text = StringTable.Texts(1546)
        frmDtmfDec.lblDtmfDec_9.Text = StringTable.Texts(1546)

        'Logic
        frmDtmfDec.cboDtmfDec_0.Items.Clear()
        frmDtmfDec.cboDtmfDec_0.Items.Add(StringTable.Texts(1268))
        ' Entry i takes text 937 + i - 1, so items 1 to 16 show texts 937 to 952.
        For i = 1 To 16
            frmDtmfDec.cboDtmfDec_0.Items.Add(StringTable.Texts(937 + i - 1))
        Next i

        'Group 번호
        frmDtmfDec.cboDtmfDec_3.Items.Clear()
        frmDtmfDec.cboDtmfDec_3.Items.Add(StringTable.Texts(1268))
        For i = 1 To 16
            frmDtmfDec.cboDtmfDec_3.Items.Add(StringTable.Texts(937 + i - 1))
        Next i

        'Channel 번호
        frmDtmfDec.cboDtmfDec_1.Items.Clear()
        frmDtmfDec.cboDtmfDec_1.Items.Add(StringTable.Texts(1268))
        ' Items are the plain numbers 1 to 250, so the item index equals the channel number.
        For i = 1 To 250
            frmDtmfDec.cboDtmfDec_1.Items.Add(CStr(i))
        Next i

        'Duplex
        frmDtmfDec.cboDtmfDec_4.Items.Clear()
        frmDtmfDec.cboDtmfDec_4.Items.Add(StringTable.Texts(1276))
        frmDtmfDec.cboDtmfDec_4.Items.Add(StringTable.Texts(1277))

        For Each ctl As Control In frmDtmfDec.Controls
            If (TypeOf ctl Is ComboBox) Then
                CType(ctl, ComboBox).EndUpdate()
            End If
        Next

        PopulateDtmfDecoderForm = True
    End Function

End Module
