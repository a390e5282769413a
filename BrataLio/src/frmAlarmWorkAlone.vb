' Mirrors the work-alone alarm checkbox into a byte of the shared flash buffer and enables its two
' combo boxes to match. Load runs icon setup and AlarmWorkAloneInitOp between ProgramOptMask_Inc
' and ProgramOptMask_Dec, and the handlers act only while giPcProgramOptMask is 0.
Option Strict Off
Option Explicit On
Public Class frmAlarmWorkAlone

    Private Sub frmAlarmWorkAlone_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ProgramOptMask_Inc()
        '初始化窗体图标
        Me.Icon = New System.Drawing.Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Call AlarmWorkAloneInitOp()

        Call ProgramOptMask_Dec()
    End Sub

    Private Sub frmAlarmWorkAlone_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    '[Code]单独工作_____________________________________________
    Private Sub chkAlarmWorkAlone_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlarmWorkAlone_0.CheckedChanged
        Dim Index As Integer

        ' With a nonzero mask, a change leaves the flash byte and combo boxes untouched.
        If giPcProgramOptMask = 0 Then


            ' The Tag must convert to an Integer; tag 0 is the only case handled.
            Index = CType(CType(sender, CheckBox).Tag, Integer)
            If (Index = 0) Then '单独工作
                If (chkAlarmWorkAlone_0.Checked = False) Then
                    ' Byte 108 past giSETMOMDE_ADDR_START holds the flag: unchecked writes 0 and
                    ' disables both combo boxes, checked writes 1 and enables them.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 108) = 0
                    cboAlarmWorkAlone_0.Enabled = False
                    cboAlarmWorkAlone_1.Enabled = False
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 108) = 1
                    cboAlarmWorkAlone_0.Enabled = True
                    cboAlarmWorkAlone_1.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub cboAlarmWorkAlone_Click(sender As Object, e As EventArgs) Handles cboAlarmWorkAlone_0.SelectedIndexChanged, cboAlarmWorkAlone_1.SelectedIndexChanged
        Dim Index As Integer

        If giPcProgramOptMask = 0 Then

            Index = CType(CType(sender, ComboBox).Tag, Integer)
        End If
    End Sub
End Class
