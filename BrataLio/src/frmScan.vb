Public Class frmScan
    Private Sub frmScan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values ScanInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modScan.ScanInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub cboScan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboScan_13.SelectedIndexChanged, cboScan_1.SelectedIndexChanged, cboScan_2.SelectedIndexChanged, cboScan_12.SelectedIndexChanged, cboScan_5.SelectedIndexChanged, cboScan_6.SelectedIndexChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' The stored byte is the list index itself, at the offset ScanFetchConfig reads.
        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            Case 13 : gbytMcuFlash(giSETMOMDE_ADDR_START + 184) = CByte(cboScan_13.SelectedIndex)
            Case 1 : gbytMcuFlash(giSETMOMDE_ADDR_START + 67) = CByte(cboScan_1.SelectedIndex)
                ' As on loading, the two priority channel boxes are enabled only for item 2.
                cboScan_2.Enabled = (cboScan_1.SelectedIndex = 2)
                cboScan_12.Enabled = (cboScan_1.SelectedIndex = 2)
            Case 2 : gbytMcuFlash(giSETMOMDE_ADDR_START + 68) = CByte(cboScan_2.SelectedIndex)
            Case 12 : gbytMcuFlash(giSETMOMDE_ADDR_START + 69) = CByte(cboScan_12.SelectedIndex)
            Case 5 : gbytMcuFlash(giSETMOMDE_ADDR_START + 70) = CByte(cboScan_5.SelectedIndex)
            Case 6 : gbytMcuFlash(giSETMOMDE_ADDR_START + 71) = CByte(cboScan_6.SelectedIndex)
        End Select
    End Sub

    Private Sub chkScan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScan_2.CheckedChanged, chkScan_3.CheckedChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' ScanFetchConfig ticks the box for any nonzero byte; a tick writes 1, no tick 0.
        Index = CInt(CType(sender, CheckBox).Tag)
        Select Case Index
            Case 2 : If chkScan_2.Checked = True Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 72) = 1
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 72) = 0
                End If
            Case 3 : If chkScan_3.Checked = True Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 73) = 1
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 73) = 0
                End If
        End Select
    End Sub

End Class
