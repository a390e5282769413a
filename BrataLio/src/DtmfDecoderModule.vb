Option Compare Text

''' <summary>
''' Loads the DTMF decoder settings window. It fills the captions and lists first, then shows the
''' values stored at fixed offsets from RadioConfig.AlertToneIndex in RadioMemory.Buffer.
''' </summary>
Module DtmfDecoderModule
    '# ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====

    ' Init Op
    Public Function InitDtmfDecoder() As Boolean

        ' Any error in setup or loading jumps to _l_Err. That handler still ends the session and
        ' resumes layout, so the form is not left suspended, and then returns False.
        On Error GoTo _l_Err

        '=== === === === === === === === === === === === === === === ===
        If RadioConfig.ModelCode = "DMR0" Then
            ' Option Compare Text makes this comparison case-insensitive. This model returns True
            ' without touching the form at all.
            Return True
        End If
        '=== === === === === === === === === === === === === === === ===

        frmDtmfDec.SuspendLayout()

        AppState.BeginSession()

        ' Item lists must be filled before values are loaded, because setting SelectedIndex past
        ' the item count throws.
        SetupDecoderControls()
        LoadDecoderSettings()

        AppState.EndSession()

        frmDtmfDec.ResumeLayout(True)

        Return True

' Only reached through the On Error jump above. It leaves the combo lists in whatever state they
' reached before the error.
_l_Err:
        AppState.EndSession()
        frmDtmfDec.ResumeLayout(True)

        AppLogger.LogError("modDtmfDec->DtmfDecInitOp")

        Return False

    End Function

    ''' <summary>
    ''' Each value is range-checked and corrected in the buffer itself before it is shown. The
    ''' memory image can therefore change just by opening the window.
    ''' </summary>
    Public Function LoadDecoderSettings() As Boolean

        AppState.BeginSession()

        ' DtmfLabels fields 2, 3 and 4 go straight into the three text boxes, with no checking.
        frmDtmfDec.txtDtmfDec_0.Text = DtmfLabels.GetField(2)
        frmDtmfDec.txtDtmfDec_1.Text = DtmfLabels.GetField(3)
        frmDtmfDec.txtDtmfDec_2.Text = DtmfLabels.GetField(4)

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====
        If RadioMemory.Buffer(RadioConfig.AlertToneIndex + 83) > 16 Then
            ' For example, a stored 20 is written back as 0, which selects the "Last Dtmf Id"
            ' item.
            RadioMemory.Buffer(RadioConfig.AlertToneIndex + 83) = 0
        End If
        frmDtmfDec.cboDtmfDec_0.SelectedIndex = RadioMemory.Buffer(RadioConfig.AlertToneIndex + 83)

        ' cboDtmfDec_1 has 251 items (indices 0 to 250). Values above 250 are clamped to 250, not
        ' reset to 0.
        If RadioMemory.Buffer(RadioConfig.AlertToneIndex + 82) > 250 Then
            ' For example, a stored 251 becomes 250 and shows "250", the last item.
            RadioMemory.Buffer(RadioConfig.AlertToneIndex + 82) = 250
        End If
        frmDtmfDec.cboDtmfDec_1.SelectedIndex = RadioMemory.Buffer(RadioConfig.AlertToneIndex + 82)

        ' cboDtmfDec_3 has 17 items, so the same 0 to 16 rule as cboDtmfDec_0 applies.
        If RadioMemory.Buffer(RadioConfig.AlertToneIndex + 84) > 16 Then
            RadioMemory.Buffer(RadioConfig.AlertToneIndex + 84) = 0
        End If
        frmDtmfDec.cboDtmfDec_3.SelectedIndex = RadioMemory.Buffer(RadioConfig.AlertToneIndex + 84)

        ' cboDtmfDec_4 has only two items, so only 0 and 1 are kept.
        If RadioMemory.Buffer(RadioConfig.AlertToneIndex + 85) > 1 Then
            RadioMemory.Buffer(RadioConfig.AlertToneIndex + 85) = 0
        End If
        frmDtmfDec.cboDtmfDec_4.SelectedIndex = RadioMemory.Buffer(RadioConfig.AlertToneIndex + 85)

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== 
        If RadioMemory.Buffer(RadioConfig.AlertToneIndex + 45) = 0 Then
            frmDtmfDec.chkDtmfDec_0.Checked = False
        Else
            RadioMemory.Buffer(RadioConfig.AlertToneIndex + 45) = 1
            frmDtmfDec.chkDtmfDec_0.Checked = True
        End If

        AppState.EndSession()

        Return True

    End Function

    ''' <summary>
    ''' Sets only captions and list items and never reads the buffer. It returns True in every path.
    ''' </summary>
    Public Function SetupDecoderControls() As Boolean
        Dim i As Integer
        Dim ctlChk As Control

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== 
        For Each ctlChk In frmDtmfDec.Controls
            If TypeOf ctlChk Is ComboBox Then
                CType(ctlChk, ComboBox).BeginUpdate()
            End If
        Next

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== 
        frmDtmfDec.Text = ResourceStrings.Entries(1257)

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== 
        frmDtmfDec.lblDtmfDec_0.Text = ResourceStrings.Entries(1258)

        frmDtmfDec.lblDtmfDec_1.Text = ResourceStrings.Entries(1260)
        frmDtmfDec.lblDtmfDec_2.Text = ResourceStrings.Entries(1259)

        frmDtmfDec.grbDtmfDec_1.Text = ResourceStrings.Entries(1263)

        frmDtmfDec.lblDtmfDec_4.Text = ResourceStrings.Entries(1264)
        frmDtmfDec.lblDtmfDec_5.Text = ResourceStrings.Entries(1265)
        frmDtmfDec.lblDtmfDec_6.Text = ResourceStrings.Entries(1266)
        frmDtmfDec.lblDtmfDec_7.Text = ResourceStrings.Entries(1267)

        frmDtmfDec.chkDtmfDec_0.Text = ResourceStrings.Entries(688)

        ' lblDtmfDec_8 and lblDtmfDec_9 both use entry 1546.
        frmDtmfDec.lblDtmfDec_8.Text = ResourceStrings.Entries(1546)

        frmDtmfDec.lblDtmfDec_9.Text = ResourceStrings.Entries(1546)

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====
        With frmDtmfDec.cboDtmfDec_0
            ' Clearing first means calling this method again rebuilds the list instead of adding a
            ' second copy of the items.
            .Items.Clear()
            .Items.Add(ResourceStrings.Entries(1268))               ' "Last Dtmf Id"
            ' Index 0 is the first entry and indices 1 to 16 use entries 937 to 952. The stored
            ' byte is therefore the list index itself.
            For i = 1 To 16
                .Items.Add(ResourceStrings.Entries(936 + i))       ' "DTMF No.0 - DTMF No.15"
            Next i
        End With

        With frmDtmfDec.cboDtmfDec_3
            .Items.Clear()
            .Items.Add(ResourceStrings.Entries(1268))               ' "Last Dtmf Id"
            ' Builds the same 17 items as cboDtmfDec_0, so the index stored at offset 84 means the
            ' same thing as the one at offset 83.
            For i = 1 To 16
                .Items.Add(ResourceStrings.Entries(936 + i))       ' "DTMF No.0 - DTMF No.15"
            Next i
        End With

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====
        With frmDtmfDec.cboDtmfDec_1
            .Items.Clear()
            .Items.Add(ResourceStrings.Entries(1268))
            ' Item i shows the number i, so the selected index equals the number shown.
            For i = 1 To 250
                .Items.Add(CStr(i))                         ' "NO.1 - No.250";
            Next i
        End With

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====
        With frmDtmfDec.cboDtmfDec_4
            .Items.Clear()
            ' These two items give indices 0 and 1, which match the 0 or 1 rule applied to offset
            ' 85 in LoadDecoderSettings.
            .Items.Add(ResourceStrings.Entries(1276))
            .Items.Add(ResourceStrings.Entries(1277))
        End With

        '#===  ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====
        For Each ctlChk In frmDtmfDec.Controls
            If TypeOf ctlChk Is ComboBox Then
                CType(ctlChk, ComboBox).EndUpdate()
            End If
        Next

        Return True

    End Function


End Module
