<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRdModifyWr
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
        Me.cboRdModifyWr_GB00_00 = New System.Windows.Forms.ComboBox()
        Me.cboRdModifyWr_GB00_01 = New System.Windows.Forms.ComboBox()
        Me.cboRdModifyWr_GB00_02 = New System.Windows.Forms.ComboBox()
        Me.cboRdModifyWr_GB00_03 = New System.Windows.Forms.ComboBox()
        Me.lblRdModifyWr_0 = New System.Windows.Forms.Label()
        Me.lstRdModifyWr_0 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'cboRdModifyWr_GB00_00
        '
        Me.cboRdModifyWr_GB00_00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRdModifyWr_GB00_00.FormattingEnabled = True
        Me.cboRdModifyWr_GB00_00.Location = New System.Drawing.Point(12, 12)
        Me.cboRdModifyWr_GB00_00.Name = "cboRdModifyWr_GB00_00"
        Me.cboRdModifyWr_GB00_00.Size = New System.Drawing.Size(160, 20)
        Me.cboRdModifyWr_GB00_00.TabIndex = 0
        Me.cboRdModifyWr_GB00_00.Tag = "0"
        '
        'cboRdModifyWr_GB00_01
        '
        Me.cboRdModifyWr_GB00_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRdModifyWr_GB00_01.FormattingEnabled = True
        Me.cboRdModifyWr_GB00_01.Location = New System.Drawing.Point(12, 42)
        Me.cboRdModifyWr_GB00_01.Name = "cboRdModifyWr_GB00_01"
        Me.cboRdModifyWr_GB00_01.Size = New System.Drawing.Size(160, 20)
        Me.cboRdModifyWr_GB00_01.TabIndex = 1
        Me.cboRdModifyWr_GB00_01.Tag = "1"
        '
        'cboRdModifyWr_GB00_02
        '
        Me.cboRdModifyWr_GB00_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRdModifyWr_GB00_02.FormattingEnabled = True
        Me.cboRdModifyWr_GB00_02.Location = New System.Drawing.Point(12, 72)
        Me.cboRdModifyWr_GB00_02.Name = "cboRdModifyWr_GB00_02"
        Me.cboRdModifyWr_GB00_02.Size = New System.Drawing.Size(160, 20)
        Me.cboRdModifyWr_GB00_02.TabIndex = 2
        Me.cboRdModifyWr_GB00_02.Tag = "2"
        '
        'cboRdModifyWr_GB00_03
        '
        Me.cboRdModifyWr_GB00_03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRdModifyWr_GB00_03.FormattingEnabled = True
        Me.cboRdModifyWr_GB00_03.Location = New System.Drawing.Point(12, 102)
        Me.cboRdModifyWr_GB00_03.Name = "cboRdModifyWr_GB00_03"
        Me.cboRdModifyWr_GB00_03.Size = New System.Drawing.Size(160, 20)
        Me.cboRdModifyWr_GB00_03.TabIndex = 3
        Me.cboRdModifyWr_GB00_03.Tag = "3"
        '
        'lblRdModifyWr_0
        '
        Me.lblRdModifyWr_0.Location = New System.Drawing.Point(12, 135)
        Me.lblRdModifyWr_0.Name = "lblRdModifyWr_0"
        Me.lblRdModifyWr_0.Size = New System.Drawing.Size(310, 20)
        Me.lblRdModifyWr_0.TabIndex = 4
        Me.lblRdModifyWr_0.Tag = "0"
        Me.lblRdModifyWr_0.Text = "lblRdModifyWr_0"
        '
        'lstRdModifyWr_0
        '
        Me.lstRdModifyWr_0.FormattingEnabled = True
        Me.lstRdModifyWr_0.ItemHeight = 12
        Me.lstRdModifyWr_0.Location = New System.Drawing.Point(12, 168)
        Me.lstRdModifyWr_0.Name = "lstRdModifyWr_0"
        Me.lstRdModifyWr_0.Size = New System.Drawing.Size(460, 160)
        Me.lstRdModifyWr_0.TabIndex = 5
        Me.lstRdModifyWr_0.Tag = "0"
        '
        'frmRdModifyWr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 342)
        Me.Controls.Add(Me.lstRdModifyWr_0)
        Me.Controls.Add(Me.lblRdModifyWr_0)
        Me.Controls.Add(Me.cboRdModifyWr_GB00_03)
        Me.Controls.Add(Me.cboRdModifyWr_GB00_02)
        Me.Controls.Add(Me.cboRdModifyWr_GB00_01)
        Me.Controls.Add(Me.cboRdModifyWr_GB00_00)
        Me.Name = "frmRdModifyWr"
        Me.Text = "frmRdModifyWr"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboRdModifyWr_GB00_00 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRdModifyWr_GB00_01 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRdModifyWr_GB00_02 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRdModifyWr_GB00_03 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRdModifyWr_0 As System.Windows.Forms.Label
    Friend WithEvents lstRdModifyWr_0 As System.Windows.Forms.ListBox
End Class
