<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbChipUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenSoftwareButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'OpenSoftwareButton
        '
        Me.OpenSoftwareButton.Location = New System.Drawing.Point(377, 79)
        Me.OpenSoftwareButton.Name = "OpenSoftwareButton"
        Me.OpenSoftwareButton.Size = New System.Drawing.Size(256, 91)
        Me.OpenSoftwareButton.TabIndex = 0
        Me.OpenSoftwareButton.Tag = "0"
        Me.OpenSoftwareButton.Text = "打开软件"
        Me.OpenSoftwareButton.UseVisualStyleBackColor = True
        '
        'frmAbChipUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.OpenSoftwareButton)
        Me.Name = "frmAbChipUpdate"
        Me.Text = "frmAbChipUpdate"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenSoftwareButton As System.Windows.Forms.Button
End Class
