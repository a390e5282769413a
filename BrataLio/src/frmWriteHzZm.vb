' A form that writes character data with WrChsZm1616 over the serial port chosen through
' FrmAdjMode_Btn4_Port. It loads with the same mode, model and filter setup as the other test
' forms.
Imports BrataLio.modAdjMode

Public Class frmWriteHzZm


    Private Sub frmWriteHzZm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetProgramMode(1)
        If gbAdjModeEnable = False Then
            Call InitSoftSet()
            Call SetSoftModel(gi_RADIO_MODEL)
            gstrAdjFilterFile = "Dat(*.la" & giModel & ")|*.la" & giModel
        End If


        btnWriteHzZm_1.Text = gstrPortName & "  " & giComBps
    End Sub

    Private Sub btnWriteHzZm_0_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteHzZm_0.Click
        ' The option box on frmAdjMode is checked before the write starts. Assigning True raises
        ' its CheckedChanged only if the box was unchecked.
        frmAdjMode.chkAdjMode_23.Checked = True

        Call WrChsZm1616()
    End Sub

    Private Sub btnWriteHzZm_1_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteHzZm_1.Click
        Call FrmAdjMode_Btn4_Port()

        ' This shows the port name and baud rate that are current after the port call.
        btnWriteHzZm_1.Text = gstrPortName & "  " & giComBps
    End Sub

    Private Sub chkWriteHzZm_0_CheckedChanged(sender As Object, e As EventArgs) Handles chkWriteHzZm_0.CheckedChanged

    End Sub
End Class
