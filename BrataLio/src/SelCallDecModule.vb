' Fills the selective-call decoder form and loads its fields from FlashImage bytes at offsets
' relative to ChannelParameters.ConfigFieldN. RunSelCallDecInit suspends the form's layout and
' wraps the work in MultiMain.IncrementOptMask and DecrementOptMask. It calls PopulateDecodeForm
' before LoadDecodeSettings, because each combo box's SelectedIndex is set straight from a flash
' byte and needs its item list in place first. The three code text boxes are filled through
' SelCallHelpers.GetSelCallHex, and out-of-range bytes are rewritten in FlashImage before they are
' used as indexes.
Option Compare Text
Option Strict Off
Option Explicit On

Module SelCallDecModule
	' Configure Selcall Decoder attributes
	Function RunSelCallDecInit() As Boolean
        On Error GoTo LblInitErr

        ' Models with code DMR0 skip the form entirely but still report success; under Option
        ' Compare Text the comparison ignores case.
        If ChannelParameters.ModelCode = "DMR0" Then Return True

        frmSelCallDec.SuspendLayout()

        MultiMain.IncrementOptMask()

        PopulateDecodeForm()

        LoadDecodeSettings()

        MultiMain.DecrementOptMask()
        frmSelCallDec.ResumeLayout(True)

        Return (True)

' Reached on any runtime error in the steps above; it resumes layout, decrements the mask and
' returns False instead of raising.
LblInitErr: ' Error Handler
        MultiMain.DecrementOptMask()
        frmSelCallDec.ResumeLayout(True)
        ErrorHint.ShowErrorHint("modSelCallDec->SelCallDecInitOp")
        Return (False)

    End Function

    ''' <summary>
    ''' Takes its own Increment/Decrement pair, nested inside the caller's, and the Finally block
    ''' releases it even when a step throws.
    ''' </summary>
    Function LoadDecodeSettings() As Boolean

        MultiMain.IncrementOptMask()
        Try

        frmSelCallDec.txtSelCallDec_0.Text = SelCallHelpers.GetSelCallHex(SelCallHelpers.SELCALL_ID)
        frmSelCallDec.txtSelCallDec_1.Text = SelCallHelpers.GetSelCallHex(SelCallHelpers.SELCALL_STUN)

        frmSelCallDec.txtSelCallDec_2.Text = SelCallHelpers.GetSelCallHex(SelCallHelpers.SELCALL_ACTIVE)
        ' Values above &HF are reset to 0 and written back into FlashImage, so the image keeps
        ' the corrected value.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E5) > &HF Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E5) = &H0
        frmSelCallDec.cboSelCallDec_0.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E5)
        ' Unlike the nibble fields, this byte is clamped to its maximum rather than reset: a
        ' stored 255 becomes 250, the last of the 251 entries in cboSelCallDec_1.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E4) > &HFA Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E4) = &HFA
        frmSelCallDec.cboSelCallDec_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E4)

        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E6) > &HF Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E6) = &H0
        frmSelCallDec.cboSelCallDec_3.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E6)

        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E7) > &H1 Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E7) = &H0
        frmSelCallDec.cboSelCallDec_4.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H1E7)

        Finally
        MultiMain.DecrementOptMask()
        End Try

        Return (True)

    End Function

    ' DESCRIPTION:
    '   Initialize SelCallDec combo boxes
    Function PopulateDecodeForm() As Boolean
        Dim iIdx As Integer
        Dim CtlInst As Control

        ' Adds items to the combo boxes
        For Each CtlInst In frmSelCallDec.Controls
            ' Only combo boxes that are direct children of the form are visited; EndUpdate below
            ' runs over the same set, so the lists redraw once after all items are added.
            If TypeOf CtlInst Is ComboBox Then CType(CtlInst, ComboBox).BeginUpdate()
        Next CtlInst

        ' Control bar Labels
        frmSelCallDec.Text = StringTable.Texts(1848)

        frmSelCallDec.lblSelCallDec_0.Text = StringTable.Texts(1258)
        frmSelCallDec.lblSelCallDec_1.Text = StringTable.Texts(1260)
        frmSelCallDec.lblSelCallDec_2.Text = StringTable.Texts(1259)

        ' BOT/EOT,ID Init
        frmSelCallDec.grbSelCallDec_1.Text = StringTable.Texts(1263)
        frmSelCallDec.lblSelCallDec_4.Text = StringTable.Texts(1264)
        frmSelCallDec.lblSelCallDec_5.Text = StringTable.Texts(1265)
        frmSelCallDec.lblSelCallDec_6.Text = StringTable.Texts(1266)
        frmSelCallDec.lblSelCallDec_7.Text = StringTable.Texts(1267)
        frmSelCallDec.lblSelCallDec_8.Text = StringTable.Texts(1547)
        frmSelCallDec.lblSelCallDec_9.Text = StringTable.Texts(1547)

        frmSelCallDec.cboSelCallDec_0.Items.Clear()
        frmSelCallDec.cboSelCallDec_0.Items.Add(StringTable.Texts(1268))
        ' Items 1 to 14 come from consecutive entries &H3A9 to &H3B6 (937 to 950), and the literal
        ' "E" becomes index 15, giving 16 entries that match the 0 to &HF clamp in
        ' LoadDecodeSettings.
        For iIdx = 1 To 14
            frmSelCallDec.cboSelCallDec_0.Items.Add(StringTable.Texts(&H3A9 + iIdx - 1))
        Next iIdx
        frmSelCallDec.cboSelCallDec_0.Items.Add("E")

        frmSelCallDec.cboSelCallDec_3.Items.Clear()
        frmSelCallDec.cboSelCallDec_3.Items.Add(StringTable.Texts(1268))
        For iIdx = 1 To 14
            frmSelCallDec.cboSelCallDec_3.Items.Add(StringTable.Texts(&H3A9 + iIdx - 1))
        Next iIdx
        frmSelCallDec.cboSelCallDec_3.Items.Add("E")

        frmSelCallDec.cboSelCallDec_1.Items.Clear()
        frmSelCallDec.cboSelCallDec_1.Items.Add(StringTable.Texts(1268))
        ' Index 0 is the text entry and indexes 1 to 250 show their own number, so the index
        ' equals the stored byte up to the &HFA clamp.
        For iIdx = 1 To 250
            frmSelCallDec.cboSelCallDec_1.Items.Add(CStr(iIdx))
        Next iIdx

        frmSelCallDec.cboSelCallDec_4.Items.Clear()
        frmSelCallDec.cboSelCallDec_4.Items.Add(StringTable.Texts(1276))
        frmSelCallDec.cboSelCallDec_4.Items.Add(StringTable.Texts(1277))

        For Each CtlInst In frmSelCallDec.Controls
            If TypeOf CtlInst Is ComboBox Then CType(CtlInst, ComboBox).EndUpdate()
        Next CtlInst

        Return (True)

    End Function

End Module
