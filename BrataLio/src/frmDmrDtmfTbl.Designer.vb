<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDmrDtmfTbl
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
        Me.cboDmrDtmfTbl_0 = New System.Windows.Forms.ComboBox()
        Me.btnDmrDtmfTbl_0 = New System.Windows.Forms.Button()
        Me.btnDmrDtmfTbl_1 = New System.Windows.Forms.Button()
        Me.btnDmrDtmfTbl_2 = New System.Windows.Forms.Button()
        Me.dgvDmrDtmfTbl_0 = New System.Windows.Forms.DataGridView()
        CType(Me.dgvDmrDtmfTbl_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboDmrDtmfTbl_0
        '
        Me.cboDmrDtmfTbl_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDmrDtmfTbl_0.FormattingEnabled = True
        Me.cboDmrDtmfTbl_0.Location = New System.Drawing.Point(12, 12)
        Me.cboDmrDtmfTbl_0.Name = "cboDmrDtmfTbl_0"
        Me.cboDmrDtmfTbl_0.Size = New System.Drawing.Size(160, 20)
        Me.cboDmrDtmfTbl_0.TabIndex = 0
        Me.cboDmrDtmfTbl_0.Tag = "0"
        '
        'btnDmrDtmfTbl_0
        '
        Me.btnDmrDtmfTbl_0.Location = New System.Drawing.Point(12, 42)
        Me.btnDmrDtmfTbl_0.Name = "btnDmrDtmfTbl_0"
        Me.btnDmrDtmfTbl_0.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrDtmfTbl_0.TabIndex = 1
        Me.btnDmrDtmfTbl_0.Tag = "0"
        Me.btnDmrDtmfTbl_0.Text = "btnDmrDtmfTbl_0"
        Me.btnDmrDtmfTbl_0.UseVisualStyleBackColor = True
        '
        'btnDmrDtmfTbl_1
        '
        Me.btnDmrDtmfTbl_1.Location = New System.Drawing.Point(12, 72)
        Me.btnDmrDtmfTbl_1.Name = "btnDmrDtmfTbl_1"
        Me.btnDmrDtmfTbl_1.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrDtmfTbl_1.TabIndex = 2
        Me.btnDmrDtmfTbl_1.Tag = "1"
        Me.btnDmrDtmfTbl_1.Text = "btnDmrDtmfTbl_1"
        Me.btnDmrDtmfTbl_1.UseVisualStyleBackColor = True
        '
        'btnDmrDtmfTbl_2
        '
        Me.btnDmrDtmfTbl_2.Location = New System.Drawing.Point(12, 102)
        Me.btnDmrDtmfTbl_2.Name = "btnDmrDtmfTbl_2"
        Me.btnDmrDtmfTbl_2.Size = New System.Drawing.Size(150, 28)
        Me.btnDmrDtmfTbl_2.TabIndex = 3
        Me.btnDmrDtmfTbl_2.Tag = "2"
        Me.btnDmrDtmfTbl_2.Text = "btnDmrDtmfTbl_2"
        Me.btnDmrDtmfTbl_2.UseVisualStyleBackColor = True
        '
        'dgvDmrDtmfTbl_0
        '
        Me.dgvDmrDtmfTbl_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDmrDtmfTbl_0.Location = New System.Drawing.Point(12, 138)
        Me.dgvDmrDtmfTbl_0.Name = "dgvDmrDtmfTbl_0"
        Me.dgvDmrDtmfTbl_0.RowTemplate.Height = 23
        Me.dgvDmrDtmfTbl_0.Size = New System.Drawing.Size(640, 240)
        Me.dgvDmrDtmfTbl_0.TabIndex = 4
        Me.dgvDmrDtmfTbl_0.Tag = "0"
        '
        'frmDmrDtmfTbl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 392)
        Me.Controls.Add(Me.dgvDmrDtmfTbl_0)
        Me.Controls.Add(Me.btnDmrDtmfTbl_2)
        Me.Controls.Add(Me.btnDmrDtmfTbl_1)
        Me.Controls.Add(Me.btnDmrDtmfTbl_0)
        Me.Controls.Add(Me.cboDmrDtmfTbl_0)
        Me.Name = "frmDmrDtmfTbl"
        Me.Text = "frmDmrDtmfTbl"
        CType(Me.dgvDmrDtmfTbl_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboDmrDtmfTbl_0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnDmrDtmfTbl_0 As System.Windows.Forms.Button
    Friend WithEvents btnDmrDtmfTbl_1 As System.Windows.Forms.Button
    Friend WithEvents btnDmrDtmfTbl_2 As System.Windows.Forms.Button
    Friend WithEvents dgvDmrDtmfTbl_0 As System.Windows.Forms.DataGridView
End Class
