<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemDat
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
        Me.dgvMemDat = New System.Windows.Forms.DataGridView()
        CType(Me.dgvMemDat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvMemDat
        '
        Me.dgvMemDat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMemDat.Location = New System.Drawing.Point(12, 12)
        Me.dgvMemDat.Name = "dgvMemDat"
        Me.dgvMemDat.RowTemplate.Height = 23
        Me.dgvMemDat.Size = New System.Drawing.Size(252, 247)
        Me.dgvMemDat.TabIndex = 0
        '
        'frmMemDat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(621, 470)
        Me.Controls.Add(Me.dgvMemDat)
        Me.Name = "frmMemDat"
        Me.Text = "frmMemDat"
        CType(Me.dgvMemDat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMemDat As System.Windows.Forms.DataGridView
End Class
