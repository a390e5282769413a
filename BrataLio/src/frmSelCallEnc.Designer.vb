<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelCallEnc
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
        Me.lblSelCallEnc_0 = New System.Windows.Forms.Label()
        Me.cboSelCallEnc_0 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallEnc_1 = New System.Windows.Forms.Label()
        Me.cboSelCallEnc_1 = New System.Windows.Forms.ComboBox()
        Me.lblSelCallEnc_2 = New System.Windows.Forms.Label()
        Me.cboSelCallEnc_2 = New System.Windows.Forms.ComboBox()
        Me.txtSelCallEnc_0 = New System.Windows.Forms.TextBox()
        Me.txtSelCallEnc_1 = New System.Windows.Forms.TextBox()
        Me.lblSelCallEnc_3 = New System.Windows.Forms.Label()
        Me.lblSelCallEnc_4 = New System.Windows.Forms.Label()
        Me.chkSelCallEnc_0 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblSelCallEnc_0
        '
        Me.lblSelCallEnc_0.Location = New System.Drawing.Point(12, 15)
        Me.lblSelCallEnc_0.Name = "lblSelCallEnc_0"
        Me.lblSelCallEnc_0.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallEnc_0.TabIndex = 0
        Me.lblSelCallEnc_0.Tag = "0"
        Me.lblSelCallEnc_0.Text = "lblSelCallEnc_0"
        '
        'cboSelCallEnc_0
        '
        Me.cboSelCallEnc_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallEnc_0.FormattingEnabled = True
        Me.cboSelCallEnc_0.Location = New System.Drawing.Point(168, 12)
        Me.cboSelCallEnc_0.Name = "cboSelCallEnc_0"
        Me.cboSelCallEnc_0.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallEnc_0.TabIndex = 1
        Me.cboSelCallEnc_0.Tag = "0"
        '
        'lblSelCallEnc_1
        '
        Me.lblSelCallEnc_1.Location = New System.Drawing.Point(12, 45)
        Me.lblSelCallEnc_1.Name = "lblSelCallEnc_1"
        Me.lblSelCallEnc_1.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallEnc_1.TabIndex = 2
        Me.lblSelCallEnc_1.Tag = "1"
        Me.lblSelCallEnc_1.Text = "lblSelCallEnc_1"
        '
        'cboSelCallEnc_1
        '
        Me.cboSelCallEnc_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallEnc_1.FormattingEnabled = True
        Me.cboSelCallEnc_1.Location = New System.Drawing.Point(168, 42)
        Me.cboSelCallEnc_1.Name = "cboSelCallEnc_1"
        Me.cboSelCallEnc_1.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallEnc_1.TabIndex = 3
        Me.cboSelCallEnc_1.Tag = "1"
        '
        'lblSelCallEnc_2
        '
        Me.lblSelCallEnc_2.Location = New System.Drawing.Point(12, 75)
        Me.lblSelCallEnc_2.Name = "lblSelCallEnc_2"
        Me.lblSelCallEnc_2.Size = New System.Drawing.Size(150, 20)
        Me.lblSelCallEnc_2.TabIndex = 4
        Me.lblSelCallEnc_2.Tag = "2"
        Me.lblSelCallEnc_2.Text = "lblSelCallEnc_2"
        '
        'cboSelCallEnc_2
        '
        Me.cboSelCallEnc_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelCallEnc_2.FormattingEnabled = True
        Me.cboSelCallEnc_2.Location = New System.Drawing.Point(168, 72)
        Me.cboSelCallEnc_2.Name = "cboSelCallEnc_2"
        Me.cboSelCallEnc_2.Size = New System.Drawing.Size(160, 20)
        Me.cboSelCallEnc_2.TabIndex = 5
        Me.cboSelCallEnc_2.Tag = "2"
        '
        'txtSelCallEnc_0
        '
        Me.txtSelCallEnc_0.Location = New System.Drawing.Point(12, 102)
        Me.txtSelCallEnc_0.Name = "txtSelCallEnc_0"
        Me.txtSelCallEnc_0.Size = New System.Drawing.Size(160, 21)
        Me.txtSelCallEnc_0.TabIndex = 6
        Me.txtSelCallEnc_0.Tag = "0"
        '
        'txtSelCallEnc_1
        '
        Me.txtSelCallEnc_1.Location = New System.Drawing.Point(12, 132)
        Me.txtSelCallEnc_1.Name = "txtSelCallEnc_1"
        Me.txtSelCallEnc_1.Size = New System.Drawing.Size(160, 21)
        Me.txtSelCallEnc_1.TabIndex = 7
        Me.txtSelCallEnc_1.Tag = "1"
        '
        'lblSelCallEnc_3
        '
        Me.lblSelCallEnc_3.Location = New System.Drawing.Point(12, 165)
        Me.lblSelCallEnc_3.Name = "lblSelCallEnc_3"
        Me.lblSelCallEnc_3.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallEnc_3.TabIndex = 8
        Me.lblSelCallEnc_3.Tag = "3"
        Me.lblSelCallEnc_3.Text = "lblSelCallEnc_3"
        '
        'lblSelCallEnc_4
        '
        Me.lblSelCallEnc_4.Location = New System.Drawing.Point(12, 195)
        Me.lblSelCallEnc_4.Name = "lblSelCallEnc_4"
        Me.lblSelCallEnc_4.Size = New System.Drawing.Size(310, 20)
        Me.lblSelCallEnc_4.TabIndex = 9
        Me.lblSelCallEnc_4.Tag = "4"
        Me.lblSelCallEnc_4.Text = "lblSelCallEnc_4"
        '
        'chkSelCallEnc_0
        '
        Me.chkSelCallEnc_0.Location = New System.Drawing.Point(12, 225)
        Me.chkSelCallEnc_0.Name = "chkSelCallEnc_0"
        Me.chkSelCallEnc_0.Size = New System.Drawing.Size(310, 20)
        Me.chkSelCallEnc_0.TabIndex = 10
        Me.chkSelCallEnc_0.Tag = "0"
        Me.chkSelCallEnc_0.Text = "chkSelCallEnc_0"
        Me.chkSelCallEnc_0.UseVisualStyleBackColor = True
        '
        'frmSelCallEnc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 264)
        Me.Controls.Add(Me.chkSelCallEnc_0)
        Me.Controls.Add(Me.lblSelCallEnc_4)
        Me.Controls.Add(Me.lblSelCallEnc_3)
        Me.Controls.Add(Me.txtSelCallEnc_1)
        Me.Controls.Add(Me.txtSelCallEnc_0)
        Me.Controls.Add(Me.cboSelCallEnc_2)
        Me.Controls.Add(Me.lblSelCallEnc_2)
        Me.Controls.Add(Me.cboSelCallEnc_1)
        Me.Controls.Add(Me.lblSelCallEnc_1)
        Me.Controls.Add(Me.cboSelCallEnc_0)
        Me.Controls.Add(Me.lblSelCallEnc_0)
        Me.Name = "frmSelCallEnc"
        Me.Text = "frmSelCallEnc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelCallEnc_0 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallEnc_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallEnc_1 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallEnc_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelCallEnc_2 As System.Windows.Forms.Label
    Friend WithEvents cboSelCallEnc_2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelCallEnc_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelCallEnc_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelCallEnc_3 As System.Windows.Forms.Label
    Friend WithEvents lblSelCallEnc_4 As System.Windows.Forms.Label
    Friend WithEvents chkSelCallEnc_0 As System.Windows.Forms.CheckBox
End Class
