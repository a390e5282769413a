Public Class frmKeyBoard
    Private Sub frmKeyBoard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values KeyBoardInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modKeyBoard.KeyBoardInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub cboKeyBoard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKeyBoard_0.SelectedIndexChanged, cboKeyBoard_1.SelectedIndexChanged, cboKeyBoard_2.SelectedIndexChanged, cboKeyBoard_3.SelectedIndexChanged, cboKeyBoard_4.SelectedIndexChanged, cboKeyBoard_5.SelectedIndexChanged, cboKeyBoard_6.SelectedIndexChanged, cboKeyBoard_7.SelectedIndexChanged, cboKeyBoard_8.SelectedIndexChanged, cboKeyBoard_9.SelectedIndexChanged, cboKeyBoard_10.SelectedIndexChanged, cboKeyBoard_11.SelectedIndexChanged, cboKeyBoard_20.SelectedIndexChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' Each key byte is the function code of the chosen list position, at the offset
        ' KeyBoardFetchConfig reads it from, with the same press list (0 short, 1 long) that
        ' KeyBoardFetchConfig passes to KeyDatToIndex for that slot.
        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            Case 0 : gbytMcuFlash(giSETMOMDE_ADDR_START + 56) = CByte(KeyIndexToDat(0, cboKeyBoard_0.SelectedIndex))
            Case 1 : gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = CByte(KeyIndexToDat(1, cboKeyBoard_1.SelectedIndex))
            Case 2 : gbytMcuFlash(giSETMOMDE_ADDR_START + 58) = CByte(KeyIndexToDat(0, cboKeyBoard_2.SelectedIndex))
            Case 3 : gbytMcuFlash(giSETMOMDE_ADDR_START + 59) = CByte(KeyIndexToDat(1, cboKeyBoard_3.SelectedIndex))
            Case 4 : gbytMcuFlash(giSETMOMDE_ADDR_START + 60) = CByte(KeyIndexToDat(0, cboKeyBoard_4.SelectedIndex))
            Case 5 : gbytMcuFlash(giSETMOMDE_ADDR_START + 61) = CByte(KeyIndexToDat(1, cboKeyBoard_5.SelectedIndex))
            Case 6 : gbytMcuFlash(giSETMOMDE_ADDR_START + 62) = CByte(KeyIndexToDat(0, cboKeyBoard_6.SelectedIndex))
            Case 7 : gbytMcuFlash(giSETMOMDE_ADDR_START + 63) = CByte(KeyIndexToDat(1, cboKeyBoard_7.SelectedIndex))
            Case 8 : gbytMcuFlash(giSETMOMDE_ADDR_START + &HC2) = CByte(KeyIndexToDat(0, cboKeyBoard_8.SelectedIndex))
            Case 9 : gbytMcuFlash(giSETMOMDE_ADDR_START + &HC3) = CByte(KeyIndexToDat(1, cboKeyBoard_9.SelectedIndex))
            Case 10 : gbytMcuFlash(giSETMOMDE_ADDR_START + &HC4) = CByte(KeyIndexToDat(0, cboKeyBoard_10.SelectedIndex))
            Case 11 : gbytMcuFlash(giSETMOMDE_ADDR_START + &HC5) = CByte(KeyIndexToDat(1, cboKeyBoard_11.SelectedIndex))
            ' The key-lock byte is the list index plus 5; index 0 writes 5.
            Case 20 : gbytMcuFlash(giSETMOMDE_ADDR_START + 64) = CByte(cboKeyBoard_20.SelectedIndex + 5)
        End Select
    End Sub

End Class
