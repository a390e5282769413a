<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJalnovexWaveAdpcm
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
        Me.lblHbmWaveAdpcm_0 = New System.Windows.Forms.Label()
        Me.cboHbmWaveAdpcm_0 = New System.Windows.Forms.ComboBox()
        Me.lblHbmWaveAdpcm_1 = New System.Windows.Forms.Label()
        Me.txtHbmWaveAdpcm_1 = New System.Windows.Forms.TextBox()
        Me.lblHbmWaveAdpcm_2 = New System.Windows.Forms.Label()
        Me.txtHbmWaveAdpcm_2 = New System.Windows.Forms.TextBox()
        Me.txtHbmWaveAdpcm_0 = New System.Windows.Forms.TextBox()
        Me.txtHbmWaveAdpcm_9 = New System.Windows.Forms.TextBox()
        Me.chkHbmWaveAdpcm_0 = New System.Windows.Forms.CheckBox()
        Me.btnHbmWaveAdpcm_11 = New System.Windows.Forms.Button()
        Me.lstHbmWaveAdpcm_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblHbmWaveAdpcm_0
        '
        Me.lblHbmWaveAdpcm_0.Location = New System.Drawing.Point(12, 15)
        Me.lblHbmWaveAdpcm_0.Name = "lblHbmWaveAdpcm_0"
        Me.lblHbmWaveAdpcm_0.Size = New System.Drawing.Size(150, 20)
        Me.lblHbmWaveAdpcm_0.TabIndex = 0
        Me.lblHbmWaveAdpcm_0.Tag = "0"
        Me.lblHbmWaveAdpcm_0.Text = "lblHbmWaveAdpcm_0"
        '
        'cboHbmWaveAdpcm_0
        '
        Me.cboHbmWaveAdpcm_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHbmWaveAdpcm_0.FormattingEnabled = True
        Me.cboHbmWaveAdpcm_0.Location = New System.Drawing.Point(168, 12)
        Me.cboHbmWaveAdpcm_0.Name = "cboHbmWaveAdpcm_0"
        Me.cboHbmWaveAdpcm_0.Size = New System.Drawing.Size(160, 20)
        Me.cboHbmWaveAdpcm_0.TabIndex = 1
        Me.cboHbmWaveAdpcm_0.Tag = "0"
        '
        'lblHbmWaveAdpcm_1
        '
        Me.lblHbmWaveAdpcm_1.Location = New System.Drawing.Point(12, 45)
        Me.lblHbmWaveAdpcm_1.Name = "lblHbmWaveAdpcm_1"
        Me.lblHbmWaveAdpcm_1.Size = New System.Drawing.Size(150, 20)
        Me.lblHbmWaveAdpcm_1.TabIndex = 2
        Me.lblHbmWaveAdpcm_1.Tag = "1"
        Me.lblHbmWaveAdpcm_1.Text = "lblHbmWaveAdpcm_1"
        '
        'txtHbmWaveAdpcm_1
        '
        Me.txtHbmWaveAdpcm_1.Location = New System.Drawing.Point(168, 42)
        Me.txtHbmWaveAdpcm_1.Name = "txtHbmWaveAdpcm_1"
        Me.txtHbmWaveAdpcm_1.Size = New System.Drawing.Size(160, 21)
        Me.txtHbmWaveAdpcm_1.TabIndex = 3
        Me.txtHbmWaveAdpcm_1.Tag = "1"
        '
        'lblHbmWaveAdpcm_2
        '
        Me.lblHbmWaveAdpcm_2.Location = New System.Drawing.Point(12, 75)
        Me.lblHbmWaveAdpcm_2.Name = "lblHbmWaveAdpcm_2"
        Me.lblHbmWaveAdpcm_2.Size = New System.Drawing.Size(150, 20)
        Me.lblHbmWaveAdpcm_2.TabIndex = 4
        Me.lblHbmWaveAdpcm_2.Tag = "2"
        Me.lblHbmWaveAdpcm_2.Text = "lblHbmWaveAdpcm_2"
        '
        'txtHbmWaveAdpcm_2
        '
        Me.txtHbmWaveAdpcm_2.Location = New System.Drawing.Point(168, 72)
        Me.txtHbmWaveAdpcm_2.Name = "txtHbmWaveAdpcm_2"
        Me.txtHbmWaveAdpcm_2.Size = New System.Drawing.Size(160, 21)
        Me.txtHbmWaveAdpcm_2.TabIndex = 5
        Me.txtHbmWaveAdpcm_2.Tag = "2"
        '
        'txtHbmWaveAdpcm_0
        '
        Me.txtHbmWaveAdpcm_0.Location = New System.Drawing.Point(12, 102)
        Me.txtHbmWaveAdpcm_0.Name = "txtHbmWaveAdpcm_0"
        Me.txtHbmWaveAdpcm_0.Size = New System.Drawing.Size(160, 21)
        Me.txtHbmWaveAdpcm_0.TabIndex = 6
        Me.txtHbmWaveAdpcm_0.Tag = "0"
        '
        'txtHbmWaveAdpcm_9
        '
        Me.txtHbmWaveAdpcm_9.Location = New System.Drawing.Point(12, 132)
        Me.txtHbmWaveAdpcm_9.Name = "txtHbmWaveAdpcm_9"
        Me.txtHbmWaveAdpcm_9.Size = New System.Drawing.Size(160, 21)
        Me.txtHbmWaveAdpcm_9.TabIndex = 7
        Me.txtHbmWaveAdpcm_9.Tag = "9"
        '
        'chkHbmWaveAdpcm_0
        '
        Me.chkHbmWaveAdpcm_0.Location = New System.Drawing.Point(12, 165)
        Me.chkHbmWaveAdpcm_0.Name = "chkHbmWaveAdpcm_0"
        Me.chkHbmWaveAdpcm_0.Size = New System.Drawing.Size(310, 20)
        Me.chkHbmWaveAdpcm_0.TabIndex = 8
        Me.chkHbmWaveAdpcm_0.Tag = "0"
        Me.chkHbmWaveAdpcm_0.Text = "chkHbmWaveAdpcm_0"
        Me.chkHbmWaveAdpcm_0.UseVisualStyleBackColor = True
        '
        'btnHbmWaveAdpcm_11
        '
        Me.btnHbmWaveAdpcm_11.Location = New System.Drawing.Point(12, 192)
        Me.btnHbmWaveAdpcm_11.Name = "btnHbmWaveAdpcm_11"
        Me.btnHbmWaveAdpcm_11.Size = New System.Drawing.Size(150, 28)
        Me.btnHbmWaveAdpcm_11.TabIndex = 9
        Me.btnHbmWaveAdpcm_11.Tag = "11"
        Me.btnHbmWaveAdpcm_11.Text = "btnHbmWaveAdpcm_11"
        Me.btnHbmWaveAdpcm_11.UseVisualStyleBackColor = True
        '
        'lstHbmWaveAdpcm_0
        '
        Me.lstHbmWaveAdpcm_0.FormattingEnabled = True
        Me.lstHbmWaveAdpcm_0.ItemHeight = 12
        Me.lstHbmWaveAdpcm_0.Location = New System.Drawing.Point(12, 228)
        Me.lstHbmWaveAdpcm_0.Name = "lstHbmWaveAdpcm_0"
        Me.lstHbmWaveAdpcm_0.Size = New System.Drawing.Size(460, 160)
        Me.lstHbmWaveAdpcm_0.TabIndex = 10
        Me.lstHbmWaveAdpcm_0.Tag = "0"
        '
        'frmJalnovexWaveAdpcm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 402)
        Me.Controls.Add(Me.lstHbmWaveAdpcm_0)
        Me.Controls.Add(Me.btnHbmWaveAdpcm_11)
        Me.Controls.Add(Me.chkHbmWaveAdpcm_0)
        Me.Controls.Add(Me.txtHbmWaveAdpcm_9)
        Me.Controls.Add(Me.txtHbmWaveAdpcm_0)
        Me.Controls.Add(Me.txtHbmWaveAdpcm_2)
        Me.Controls.Add(Me.lblHbmWaveAdpcm_2)
        Me.Controls.Add(Me.txtHbmWaveAdpcm_1)
        Me.Controls.Add(Me.lblHbmWaveAdpcm_1)
        Me.Controls.Add(Me.cboHbmWaveAdpcm_0)
        Me.Controls.Add(Me.lblHbmWaveAdpcm_0)
        Me.Name = "frmJalnovexWaveAdpcm"
        Me.Text = "frmJalnovexWaveAdpcm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHbmWaveAdpcm_0 As System.Windows.Forms.Label
    Friend WithEvents cboHbmWaveAdpcm_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblHbmWaveAdpcm_1 As System.Windows.Forms.Label
    Friend WithEvents txtHbmWaveAdpcm_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblHbmWaveAdpcm_2 As System.Windows.Forms.Label
    Friend WithEvents txtHbmWaveAdpcm_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtHbmWaveAdpcm_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtHbmWaveAdpcm_9 As System.Windows.Forms.TextBox
    Friend WithEvents chkHbmWaveAdpcm_0 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHbmWaveAdpcm_11 As System.Windows.Forms.Button
    Friend WithEvents lstHbmWaveAdpcm_0 As System.Windows.Forms.ListBox
End Class
