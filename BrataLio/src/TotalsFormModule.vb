''' <summary>
''' Sets the totals window's caption, labels and four drop-down lists from ResourceStrings.Entries,
''' with PopulateTotalsForm doing all the form work. The two initialization functions only raise the
''' option mask through MultiMainModule and lower it again, so on the normal path the mask ends
''' where it started, and they report success with True.
''' </summary>
Module TotalsFormModule

    Public Function TryInitializeTotals() As Boolean

        'Routine to initialize the totals
        On Error GoTo SmTotInitError

        MultiMainModule.IncrementOptionMask()

        MultiMainModule.DecrementOptionMask()

        TryInitializeTotals = True                              'normal return

        Exit Function

SmTotInitError:
        ' The error path also lowers the mask, logs the routine name and returns False.
        MultiMainModule.DecrementOptionMask()
        AppLogger.LogError("modSmTot->SmTotInitOp")
        TryInitializeTotals = False                             'return error condition


    End Function

    Public Function InitializeTotals() As Boolean

        'Routine to set language elements on startup and on language change

        MultiMainModule.IncrementOptionMask()
        MultiMainModule.DecrementOptionMask()

        InitializeTotals = True                                'normal return

    End Function

    Public Function PopulateTotalsForm() As Boolean
        'Routine to set language elements on the totals window

        Dim nIndex As Integer

        My.Forms.frmSmTot.Text = ResourceStrings.Entries(1153)                 'form title
        My.Forms.frmSmTot.lblSmTot_0.Text = ResourceStrings.Entries(1154)
        My.Forms.frmSmTot.lblSmTot_1.Text = ResourceStrings.Entries(1155)
        My.Forms.frmSmTot.lblSmTot_2.Text = ResourceStrings.Entries(1156)
        My.Forms.frmSmTot.lblSmTot_3.Text = ResourceStrings.Entries(1157)

        ' Clearing first lets the routine run again without appending duplicate items to the
        ' lists.
        My.Forms.frmSmTot.cboSmTot_0.Items.Clear()
        My.Forms.frmSmTot.cboSmTot_1.Items.Clear()
        My.Forms.frmSmTot.cboSmTot_2.Items.Clear()
        My.Forms.frmSmTot.cboSmTot_3.Items.Clear()

        ' Entry 1158 takes index 0 in every list, so a number n lands at index n; picking "15" in
        ' cboSmTot_1 gives SelectedIndex 15, its last item.
        My.Forms.frmSmTot.cboSmTot_0.Items.Add(ResourceStrings.Entries(1158))
        My.Forms.frmSmTot.cboSmTot_1.Items.Add(ResourceStrings.Entries(1158))
        My.Forms.frmSmTot.cboSmTot_2.Items.Add(ResourceStrings.Entries(1158))
        My.Forms.frmSmTot.cboSmTot_3.Items.Add(ResourceStrings.Entries(1158))

        ' Each loop sets its own list's range, so cboSmTot_0 ends with 251 items in all.
        For nIndex = 1 To 250
            My.Forms.frmSmTot.cboSmTot_0.Items.Add(CStr(nIndex))
        Next nIndex

        For nIndex = 1 To 15
            My.Forms.frmSmTot.cboSmTot_1.Items.Add(CStr(nIndex))
        Next

        For nIndex = 1 To 60
            My.Forms.frmSmTot.cboSmTot_2.Items.Add(CStr(nIndex))
        Next

        For nIndex = 1 To 30
            My.Forms.frmSmTot.cboSmTot_3.Items.Add(CStr(nIndex))
        Next

        PopulateTotalsForm = True                                'normal return

    End Function

End Module
