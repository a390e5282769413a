Partial Class frmAdj4816
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form は、コンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A65 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A64 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A63 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A62 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A61 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A60 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A5F As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A5E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A5D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A30 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2F As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2E As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2D As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2C As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2B As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A2A As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A5C As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_114 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A29 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdjMode_104 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4816_2A5B As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4816_2A5A As System.Windows.Forms.ComboBox
End Class
