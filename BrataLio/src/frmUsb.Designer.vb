<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsb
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
        Me.components = New System.ComponentModel.Container()
        Me.lblUsb_0 = New System.Windows.Forms.Label()
        Me.cboUsb_0 = New System.Windows.Forms.ComboBox()
        Me.txtUsb_0 = New System.Windows.Forms.TextBox()
        Me.txtUsb_1 = New System.Windows.Forms.TextBox()
        Me.txtUsb_2 = New System.Windows.Forms.TextBox()
        Me.cboUsb_3 = New System.Windows.Forms.ComboBox()
        Me.cboUsb_4 = New System.Windows.Forms.ComboBox()
        Me.cboUsb_5 = New System.Windows.Forms.ComboBox()
        Me.cboUsb_6 = New System.Windows.Forms.ComboBox()
        Me.lstUsb_0 = New System.Windows.Forms.ListBox()
        Me.usbcdcSerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'lblUsb_0
        '
        Me.lblUsb_0.Location = New System.Drawing.Point(12, 15)
        Me.lblUsb_0.Name = "lblUsb_0"
        Me.lblUsb_0.Size = New System.Drawing.Size(150, 20)
        Me.lblUsb_0.TabIndex = 0
        Me.lblUsb_0.Tag = "0"
        Me.lblUsb_0.Text = "lblUsb_0"
        '
        'cboUsb_0
        '
        Me.cboUsb_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUsb_0.FormattingEnabled = True
        Me.cboUsb_0.Location = New System.Drawing.Point(168, 12)
        Me.cboUsb_0.Name = "cboUsb_0"
        Me.cboUsb_0.Size = New System.Drawing.Size(160, 20)
        Me.cboUsb_0.TabIndex = 1
        Me.cboUsb_0.Tag = "0"
        '
        'txtUsb_0
        '
        Me.txtUsb_0.Location = New System.Drawing.Point(12, 42)
        Me.txtUsb_0.Name = "txtUsb_0"
        Me.txtUsb_0.Size = New System.Drawing.Size(160, 21)
        Me.txtUsb_0.TabIndex = 2
        Me.txtUsb_0.Tag = "0"
        '
        'txtUsb_1
        '
        Me.txtUsb_1.Location = New System.Drawing.Point(12, 72)
        Me.txtUsb_1.Name = "txtUsb_1"
        Me.txtUsb_1.Size = New System.Drawing.Size(160, 21)
        Me.txtUsb_1.TabIndex = 3
        Me.txtUsb_1.Tag = "1"
        '
        'txtUsb_2
        '
        Me.txtUsb_2.Location = New System.Drawing.Point(12, 102)
        Me.txtUsb_2.Name = "txtUsb_2"
        Me.txtUsb_2.Size = New System.Drawing.Size(160, 21)
        Me.txtUsb_2.TabIndex = 4
        Me.txtUsb_2.Tag = "2"
        '
        'cboUsb_3
        '
        Me.cboUsb_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboUsb_3.FormattingEnabled = True
        Me.cboUsb_3.Location = New System.Drawing.Point(12, 132)
        Me.cboUsb_3.Name = "cboUsb_3"
        Me.cboUsb_3.Size = New System.Drawing.Size(160, 20)
        Me.cboUsb_3.TabIndex = 5
        Me.cboUsb_3.Tag = "3"
        '
        'cboUsb_4
        '
        Me.cboUsb_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboUsb_4.FormattingEnabled = True
        Me.cboUsb_4.Location = New System.Drawing.Point(12, 162)
        Me.cboUsb_4.Name = "cboUsb_4"
        Me.cboUsb_4.Size = New System.Drawing.Size(160, 20)
        Me.cboUsb_4.TabIndex = 6
        Me.cboUsb_4.Tag = "4"
        '
        'cboUsb_5
        '
        Me.cboUsb_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboUsb_5.FormattingEnabled = True
        Me.cboUsb_5.Location = New System.Drawing.Point(12, 192)
        Me.cboUsb_5.Name = "cboUsb_5"
        Me.cboUsb_5.Size = New System.Drawing.Size(160, 20)
        Me.cboUsb_5.TabIndex = 7
        Me.cboUsb_5.Tag = "5"
        '
        'cboUsb_6
        '
        Me.cboUsb_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboUsb_6.FormattingEnabled = True
        Me.cboUsb_6.Location = New System.Drawing.Point(12, 222)
        Me.cboUsb_6.Name = "cboUsb_6"
        Me.cboUsb_6.Size = New System.Drawing.Size(160, 20)
        Me.cboUsb_6.TabIndex = 8
        Me.cboUsb_6.Tag = "6"
        '
        'lstUsb_0
        '
        Me.lstUsb_0.FormattingEnabled = True
        Me.lstUsb_0.ItemHeight = 12
        Me.lstUsb_0.Location = New System.Drawing.Point(12, 258)
        Me.lstUsb_0.Name = "lstUsb_0"
        Me.lstUsb_0.Size = New System.Drawing.Size(460, 160)
        Me.lstUsb_0.TabIndex = 9
        Me.lstUsb_0.Tag = "0"
        '
        'frmUsb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 432)
        Me.Controls.Add(Me.lstUsb_0)
        Me.Controls.Add(Me.cboUsb_6)
        Me.Controls.Add(Me.cboUsb_5)
        Me.Controls.Add(Me.cboUsb_4)
        Me.Controls.Add(Me.cboUsb_3)
        Me.Controls.Add(Me.txtUsb_2)
        Me.Controls.Add(Me.txtUsb_1)
        Me.Controls.Add(Me.txtUsb_0)
        Me.Controls.Add(Me.cboUsb_0)
        Me.Controls.Add(Me.lblUsb_0)
        Me.Name = "frmUsb"
        Me.Text = "frmUsb"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUsb_0 As System.Windows.Forms.Label
    Friend WithEvents cboUsb_0 As System.Windows.Forms.ComboBox
    Friend WithEvents txtUsb_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsb_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsb_2 As System.Windows.Forms.TextBox
    Friend WithEvents cboUsb_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUsb_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUsb_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUsb_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lstUsb_0 As System.Windows.Forms.ListBox
    Friend WithEvents usbcdcSerialPort As System.IO.Ports.SerialPort
End Class
