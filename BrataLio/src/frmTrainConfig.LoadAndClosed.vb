' On load, gives the form a 16 by 16 icon from Icon.ico in the application's startup folder and
' runs TrainConfigInitOp, all between paired ProgramOptMask_Inc and ProgramOptMask_Dec calls.
#Region "Imports statements"


#End Region

Partial Public Class frmTrainConfig
    Inherits System.Windows.Forms.Form

#Region "frmTrainConfig Form Events"

    Private Sub frmTrainConfig_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' This call is matched by ProgramOptMask_Dec as the handler's last step, so icon loading
        ' and TrainConfigInitOp both run between the two calls.
        modMultiMain.ProgramOptMask_Inc()

        'Set the icon for the form
        Dim formIcon As New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = formIcon

        modTrainConfig.TrainConfigInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub frmTrainConfig_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs)

    End Sub

#End Region

End Class
