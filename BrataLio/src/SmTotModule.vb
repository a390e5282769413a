''' <summary>
''' Sets the captions of frmSmTot from the StringTable and fills its four combo boxes, each with one
''' shared text entry followed by a numeric range. The two initialization functions only raise and
''' then lower the MultiMain option mask. TryInitialize also lowers the mask and shows an error hint
''' if an error is raised. Both initialization functions return True on normal completion.
''' </summary>
Module SmTotModule

    Function TryInitialize() As Boolean

        ' Any runtime error after this jumps to HandleError, which still decrements the mask
        ' before reporting and returning False.
        On Error GoTo HandleError
        MultiMain.IncrementOptMask()

        MultiMain.DecrementOptMask()
        Return True

HandleError:
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modSmTot->SmTotInitOp")
        Return False

    End Function

    Function Initialize() As Boolean
        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()
        Return True
    End Function


    Function LoadFormDefaults() As Boolean
        frmSmTot.Text = StringTable.Texts(1153)

        frmSmTot.lblSmTot_0.Text = StringTable.Texts(1154)
        frmSmTot.lblSmTot_1.Text = StringTable.Texts(1155)
        frmSmTot.lblSmTot_2.Text = StringTable.Texts(1156)
        frmSmTot.lblSmTot_3.Text = StringTable.Texts(1157)

        ' Clearing first keeps repeated calls from duplicating entries.
        frmSmTot.cboSmTot_0.Items.Clear()
        frmSmTot.cboSmTot_1.Items.Clear()
        frmSmTot.cboSmTot_2.Items.Clear()
        frmSmTot.cboSmTot_3.Items.Clear()

        ' With this entry at index 0, number N lands at index N, so "250" is index 250 in
        ' cboSmTot_0.
        frmSmTot.cboSmTot_0.Items.Add(StringTable.Texts(1158))
        frmSmTot.cboSmTot_1.Items.Add(StringTable.Texts(1158))
        frmSmTot.cboSmTot_2.Items.Add(StringTable.Texts(1158))
        frmSmTot.cboSmTot_3.Items.Add(StringTable.Texts(1158))

        For iVal As Integer = 1 To 250
            frmSmTot.cboSmTot_0.Items.Add(CStr(iVal))
        Next iVal

        For iVal As Integer = 1 To 15
            frmSmTot.cboSmTot_1.Items.Add(CStr(iVal))
        Next iVal

        For iVal As Integer = 1 To 60
            frmSmTot.cboSmTot_2.Items.Add(CStr(iVal))
        Next iVal

        For iVal As Integer = 1 To 30
            frmSmTot.cboSmTot_3.Items.Add(CStr(iVal))
        Next iVal


        Return True
    End Function


End Module
