<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrMsg
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDmrMsg_1000 = New System.Windows.Forms.TextBox()
        Me.lblDmrMsg_0000 = New System.Windows.Forms.Label()
        Me.btnDmrMsg_0000 = New System.Windows.Forms.Button()
        Me.btnDmrMsg_0001 = New System.Windows.Forms.Button()
        Me.btnDmrMsg_0002 = New System.Windows.Forms.Button()
        Me.btnDmrMsg_0003 = New System.Windows.Forms.Button()
        Me.dgvDmrMsg_0000 = New System.Windows.Forms.DataGridView()
        CType(Me.dgvDmrMsg_0000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDmrMsg_1000
        '
        Me.txtDmrMsg_1000.Location = New System.Drawing.Point(12, 12)
        Me.txtDmrMsg_1000.Name = "txtDmrMsg_1000"
        Me.txtDmrMsg_1000.Size = New System.Drawing.Size(160, 21)
        Me.txtDmrMsg_1000.TabIndex = 0
        Me.txtDmrMsg_1000.Tag = "1000"
        '
        'lblDmrMsg_0000
        '
        Me.lblDmrMsg_0000.Location = New System.Drawing.Point(12, 45)
        Me.lblDmrMsg_0000.Name = "lblDmrMsg_0000"
        Me.lblDmrMsg_0000.Size = New System.Drawing.Size(310, 20)
        Me.lblDmrMsg_0000.TabIndex = 1
        Me.lblDmrMsg_0000.Tag = "0"
        Me.lblDmrMsg_0000.Text = "lblDmrMsg_0000"
        '
        'btnDmrMsg_0000
        '
        Me.btnDmrMsg_0000.Location = New System.Drawing.Point(12, 72)
        Me.btnDmrMsg_0000.Name = "btnDmrMsg_0000"
        Me.btnDmrMsg_0000.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrMsg_0000.TabIndex = 2
        Me.btnDmrMsg_0000.Tag = "0"
        Me.btnDmrMsg_0000.Text = "btnDmrMsg_0000"
        Me.btnDmrMsg_0000.UseVisualStyleBackColor = True
        '
        'btnDmrMsg_0001
        '
        Me.btnDmrMsg_0001.Location = New System.Drawing.Point(12, 102)
        Me.btnDmrMsg_0001.Name = "btnDmrMsg_0001"
        Me.btnDmrMsg_0001.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrMsg_0001.TabIndex = 3
        Me.btnDmrMsg_0001.Tag = "1"
        Me.btnDmrMsg_0001.Text = "btnDmrMsg_0001"
        Me.btnDmrMsg_0001.UseVisualStyleBackColor = True
        '
        'btnDmrMsg_0002
        '
        Me.btnDmrMsg_0002.Location = New System.Drawing.Point(12, 132)
        Me.btnDmrMsg_0002.Name = "btnDmrMsg_0002"
        Me.btnDmrMsg_0002.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrMsg_0002.TabIndex = 4
        Me.btnDmrMsg_0002.Tag = "2"
        Me.btnDmrMsg_0002.Text = "btnDmrMsg_0002"
        Me.btnDmrMsg_0002.UseVisualStyleBackColor = True
        '
        'btnDmrMsg_0003
        '
        Me.btnDmrMsg_0003.Location = New System.Drawing.Point(12, 162)
        Me.btnDmrMsg_0003.Name = "btnDmrMsg_0003"
        Me.btnDmrMsg_0003.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrMsg_0003.TabIndex = 5
        Me.btnDmrMsg_0003.Tag = "3"
        Me.btnDmrMsg_0003.Text = "btnDmrMsg_0003"
        Me.btnDmrMsg_0003.UseVisualStyleBackColor = True
        '
        'dgvDmrMsg_0000
        '
        Me.dgvDmrMsg_0000.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDmrMsg_0000.Location = New System.Drawing.Point(12, 198)
        Me.dgvDmrMsg_0000.Name = "dgvDmrMsg_0000"
        Me.dgvDmrMsg_0000.RowTemplate.Height = 23
        Me.dgvDmrMsg_0000.Size = New System.Drawing.Size(640, 240)
        Me.dgvDmrMsg_0000.TabIndex = 6
        Me.dgvDmrMsg_0000.Tag = "0"
        '
        'frmDmrMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 452)
        Me.Controls.Add(Me.dgvDmrMsg_0000)
        Me.Controls.Add(Me.btnDmrMsg_0003)
        Me.Controls.Add(Me.btnDmrMsg_0002)
        Me.Controls.Add(Me.btnDmrMsg_0001)
        Me.Controls.Add(Me.btnDmrMsg_0000)
        Me.Controls.Add(Me.lblDmrMsg_0000)
        Me.Controls.Add(Me.txtDmrMsg_1000)
        Me.Name = "frmDmrMsg"
        Me.Text = "frmDmrMsg"
        CType(Me.dgvDmrMsg_0000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDmrMsg_1000 As System.Windows.Forms.TextBox
    Friend WithEvents lblDmrMsg_0000 As System.Windows.Forms.Label
    Friend WithEvents btnDmrMsg_0000 As System.Windows.Forms.Button
    Friend WithEvents btnDmrMsg_0001 As System.Windows.Forms.Button
    Friend WithEvents btnDmrMsg_0002 As System.Windows.Forms.Button
    Friend WithEvents btnDmrMsg_0003 As System.Windows.Forms.Button
    Friend WithEvents dgvDmrMsg_0000 As System.Windows.Forms.DataGridView
End Class
