<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGwConfig
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents chkGwConfig_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_0 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_0 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_1 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtGwConfig_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblGwConfig_3 As System.Windows.Forms.Label
    Friend WithEvents txtGwConfig_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblGwConfig_2 As System.Windows.Forms.Label
    Friend WithEvents lblGwConfig_4 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_7 As System.Windows.Forms.ComboBox
    Friend WithEvents grbGwCfg_0 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grbGwCfg_1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblGwConfig_1003 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1003 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1000 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1002 As System.Windows.Forms.Label
    Friend WithEvents chkGwConfig_1005 As System.Windows.Forms.CheckBox
    Friend WithEvents cboGwConfig_1002 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1006 As System.Windows.Forms.CheckBox
    Friend WithEvents txtGwConfig_1001 As System.Windows.Forms.TextBox
    Friend WithEvents lblGwConfig_1053 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1001 As System.Windows.Forms.ComboBox
    Friend WithEvents txtGwConfig_1000 As System.Windows.Forms.TextBox
    Friend WithEvents lblGwConfig_1001 As System.Windows.Forms.Label
    Friend WithEvents lblGwConfig_1052 As System.Windows.Forms.Label
    Friend WithEvents chkGwConfig_1003 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_1004 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_1000 As System.Windows.Forms.Label
    Friend WithEvents chkGwConfig_1002 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblGwConfig_1005 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1005 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1000 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_1004 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1004 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1001 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_1007 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1007 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1006 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1006 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1011 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1011 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1010 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1010 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1009 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1009 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1007 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_1008 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1008 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1012 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1012 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1008 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGwCfg_2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblGwConfig_2012 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2012 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_2008 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2008 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_2006 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2006 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_2000 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_2004 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2004 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_2001 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_2003 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2003 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_2005 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2001 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblGwConfig_2001 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkGwConfig_2003 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_2004 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkGwConfig_2002 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_1009 As System.Windows.Forms.CheckBox
    Friend WithEvents grbGwCfg_91 As System.Windows.Forms.GroupBox
    Friend WithEvents cboGwConfig_9012 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9013 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9010 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9011 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9008 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9006 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9004 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9002 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9000 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9009 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9007 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9005 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9003 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9001 As System.Windows.Forms.ComboBox
    Friend WithEvents grbGwCfg_90 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9020 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9018 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9016 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9021 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9019 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9017 As System.Windows.Forms.ComboBox
    Friend WithEvents chkGwConfig_1010 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_2006 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGwConfig_1011 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_2009 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2009 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_1013 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_1013 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboGwConfig_9037 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9027 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9034 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9025 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9035 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9032 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9029 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9033 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9031 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_9036 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9030 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9024 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9028 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_9026 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkGwConfig_9000 As System.Windows.Forms.CheckBox
    Friend WithEvents lblGwConfig_5 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_2010 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_2010 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_6 As System.Windows.Forms.Label
    Friend WithEvents cboGwConfig_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGwConfig_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGwConfig_7 As System.Windows.Forms.Label
End Class
