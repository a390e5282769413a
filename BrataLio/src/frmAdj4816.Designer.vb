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

    ' No piece of this form keeps the designer's layout: the controls are built here from the
    ' fields the pieces declare and laid out plainly, a grid of 160 x 22 cells per form area or
    ' tab page. Combo boxes start with the byte values 0 to 255.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim iTop As Integer
        Me.components = New System.ComponentModel.Container()
        Me.Label47 = New System.Windows.Forms.Label() With {.Name = "Label47"}
        Me.Label48 = New System.Windows.Forms.Label() With {.Name = "Label48"}
        Me.Label49 = New System.Windows.Forms.Label() With {.Name = "Label49"}
        Me.Label50 = New System.Windows.Forms.Label() With {.Name = "Label50"}
        Me.Label51 = New System.Windows.Forms.Label() With {.Name = "Label51"}
        Me.Label52 = New System.Windows.Forms.Label() With {.Name = "Label52"}
        Me.Label53 = New System.Windows.Forms.Label() With {.Name = "Label53"}
        Me.Label54 = New System.Windows.Forms.Label() With {.Name = "Label54"}
        Me.Label55 = New System.Windows.Forms.Label() With {.Name = "Label55"}
        Me.Label56 = New System.Windows.Forms.Label() With {.Name = "Label56"}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35"}
        Me.Label36 = New System.Windows.Forms.Label() With {.Name = "Label36"}
        Me.Label37 = New System.Windows.Forms.Label() With {.Name = "Label37"}
        Me.Label38 = New System.Windows.Forms.Label() With {.Name = "Label38"}
        Me.Label39 = New System.Windows.Forms.Label() With {.Name = "Label39"}
        Me.Label40 = New System.Windows.Forms.Label() With {.Name = "Label40"}
        Me.Label41 = New System.Windows.Forms.Label() With {.Name = "Label41"}
        Me.Label42 = New System.Windows.Forms.Label() With {.Name = "Label42"}
        Me.Label43 = New System.Windows.Forms.Label() With {.Name = "Label43"}
        Me.Label44 = New System.Windows.Forms.Label() With {.Name = "Label44"}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23"}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24"}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25"}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26"}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27"}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28"}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29"}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30"}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31"}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32"}
        Me.cboAdj4816_2A65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A65"}
        Me.cboAdj4816_2A64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A64"}
        Me.cboAdj4816_2A63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A63"}
        Me.cboAdj4816_2A62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A62"}
        Me.cboAdj4816_2A61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A61"}
        Me.cboAdj4816_2A60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A60"}
        Me.cboAdj4816_2A5F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5F"}
        Me.cboAdj4816_2A5E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5E"}
        Me.cboAdj4816_2A5D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5D"}
        Me.cboAdj4816_2A32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A32"}
        Me.cboAdj4816_2A31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A31"}
        Me.cboAdj4816_2A30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A30"}
        Me.cboAdj4816_2A2F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2F"}
        Me.cboAdj4816_2A2E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2E"}
        Me.cboAdj4816_2A2D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2D"}
        Me.cboAdj4816_2A2C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2C"}
        Me.cboAdj4816_2A2B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2B"}
        Me.cboAdj4816_2A2A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A2A"}
        Me.cboAdj4816_2A5C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5C"}
        Me.lblAdjMode_114 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_114"}
        Me.cboAdj4816_2A29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A29"}
        Me.lblAdjMode_104 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_104"}
        Me.cboAdj4816_2A5B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5B"}
        Me.cboAdj4816_2A5A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A5A"}
        Me.cboAdj4816_2A90 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A90"}
        Me.cboAdj4816_2ACB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ACB"}
        Me.cboAdj4816_2ACA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ACA"}
        Me.cboAdj4816_2AC9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC9"}
        Me.cboAdj4816_2AC8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC8"}
        Me.cboAdj4816_2AC7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC7"}
        Me.cboAdj4816_2AC6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC6"}
        Me.cboAdj4816_2AC5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC5"}
        Me.cboAdj4816_2AC4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC4"}
        Me.cboAdj4816_2AC3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC3"}
        Me.cboAdj4816_2A8F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8F"}
        Me.lblAdjMode_209 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_209"}
        Me.cboAdj4816_2AC2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC2"}
        Me.lblAdjMode_208 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_208"}
        Me.cboAdj4816_2A8E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8E"}
        Me.cboAdj4816_2A8D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8D"}
        Me.cboAdj4816_2A8C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8C"}
        Me.cboAdj4816_2A8B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8B"}
        Me.cboAdj4816_2A8A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A8A"}
        Me.cboAdj4816_2A89 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A89"}
        Me.cboAdj4816_2A88 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A88"}
        Me.cboAdj4816_2A87 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A87"}
        Me.cboAdj4816_2A86 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A86"}
        Me.cboAdj4816_2AC1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC1"}
        Me.cboAdj4816_2AC0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AC0"}
        Me.cboAdj4816_2ABF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABF"}
        Me.cboAdj4816_2ABE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABE"}
        Me.cboAdj4816_2ABD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABD"}
        Me.cboAdj4816_2ABC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABC"}
        Me.cboAdj4816_2ABB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABB"}
        Me.cboAdj4816_2ABA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2ABA"}
        Me.cboAdj4816_2AB9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB9"}
        Me.cboAdj4816_2A85 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A85"}
        Me.lblAdjMode_207 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_207"}
        Me.cboAdj4816_2AB8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB8"}
        Me.lblAdjMode_206 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_206"}
        Me.cboAdj4816_2A84 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A84"}
        Me.cboAdj4816_2A83 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A83"}
        Me.cboAdj4816_2A82 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A82"}
        Me.cboAdj4816_2A81 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A81"}
        Me.cboAdj4816_2A80 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A80"}
        Me.cboAdj4816_2A59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A59"}
        Me.cboAdj4816_2A58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A58"}
        Me.cboAdj4816_2A57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A57"}
        Me.cboAdj4816_2A56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A56"}
        Me.cboAdj4816_2A55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A55"}
        Me.cboAdj4816_2A54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A54"}
        Me.cboAdj4816_2A53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A53"}
        Me.cboAdj4816_2A28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A28"}
        Me.cboAdj4816_2A27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A27"}
        Me.cboAdj4816_2A26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A26"}
        Me.cboAdj4816_2A25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A25"}
        Me.cboAdj4816_2A24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A24"}
        Me.cboAdj4816_2A23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A23"}
        Me.cboAdj4816_2A22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A22"}
        Me.cboAdj4816_2A21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A21"}
        Me.cboAdj4816_2A20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A20"}
        Me.cboAdj4816_2A52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A52"}
        Me.lblAdjMode_113 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_113"}
        Me.cboAdj4816_2A1F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1F"}
        Me.lblAdjMode_103 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_103"}
        Me.cboAdj4816_2A51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A51"}
        Me.cboAdj4816_2A50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A50"}
        Me.cboAdj4816_2A4F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4F"}
        Me.cboAdj4816_2A4E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4E"}
        Me.cboAdj4816_2A4D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4D"}
        Me.cboAdj4816_2A4C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4C"}
        Me.cboAdj4816_2A4B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4B"}
        Me.cboAdj4816_2A4A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A4A"}
        Me.cboAdj4816_2A49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A49"}
        Me.cboAdj4816_2A1E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1E"}
        Me.cboAdj4816_2A1D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1D"}
        Me.cboAdj4816_2A1C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1C"}
        Me.cboAdj4816_2A1B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1B"}
        Me.cboAdj4816_2A1A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A1A"}
        Me.cboAdj4816_2A19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A19"}
        Me.cboAdj4816_2A18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A18"}
        Me.cboAdj4816_2A17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A17"}
        Me.cboAdj4816_2A16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A16"}
        Me.cboAdj4816_2A48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A48"}
        Me.lblAdjMode_112 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_112"}
        Me.cboAdj4819_PwrMid_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_2"}
        Me.cboAdj4819_PwrMid_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_3"}
        Me.cboAdj4819_PwrMid_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_4"}
        Me.cboAdj4819_PwrMid_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_5"}
        Me.cboAdj4819_PwrMid_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_6"}
        Me.cboAdj4819_PwrMid_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_7"}
        Me.cboAdj4819_PwrMid_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_8"}
        Me.cboAdj4819_PwrMid_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_9"}
        Me.cboAdj4819_PwrLow_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_61"}
        Me.Label687 = New System.Windows.Forms.Label() With {.Name = "Label687"}
        Me.cboAdj4819_PwrLow_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_60"}
        Me.cboAdj4819_PwrLow_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_62"}
        Me.cboAdj4819_PwrLow_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_63"}
        Me.cboAdj4819_PwrLow_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_64"}
        Me.cboAdj4819_PwrLow_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_65"}
        Me.cboAdj4819_PwrLow_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_66"}
        Me.cboAdj4819_PwrLow_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_51"}
        Me.Label698 = New System.Windows.Forms.Label() With {.Name = "Label698"}
        Me.cboAdj4819_PwrLow_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_50"}
        Me.cboAdj4819_PwrLow_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_52"}
        Me.cboAdj4819_PwrLow_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_53"}
        Me.cboAdj4819_PwrLow_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_54"}
        Me.cboAdj4819_PwrLow_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_55"}
        Me.cboAdj4819_PwrLow_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_56"}
        Me.cboAdj4819_PwrLow_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_57"}
        Me.cboAdj4819_PwrLow_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_58"}
        Me.cboAdj4819_PwrLow_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_59"}
        Me.lblAdj4816_OnLineAdj_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_0"}
        Me.cboAdj4819_PwrLow_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_41"}
        Me.Label709 = New System.Windows.Forms.Label() With {.Name = "Label709"}
        Me.cboAdj4819_PwrLow_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_40"}
        Me.cboAdj4819_PwrLow_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_42"}
        Me.cboAdj4819_PwrLow_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_43"}
        Me.cboAdj4819_PwrLow_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_44"}
        Me.cboAdj4819_PwrLow_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_45"}
        Me.cboAdj4819_PwrLow_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_46"}
        Me.cboAdj4819_PwrLow_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_47"}
        Me.cboAdj4819_PwrLow_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_48"}
        Me.cboAdj4819_PwrLow_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_49"}
        Me.cboAdj4816_2A15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A15"}
        Me.lblAdjMode_102 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_102"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11"}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12"}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13"}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14"}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15"}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16"}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17"}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18"}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19"}
        Me.cboAdj4816_2A47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A47"}
        Me.cboAdj4816_2A46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A46"}
        Me.cboAdj4816_2A45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A45"}
        Me.cboAdj4816_2A44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A44"}
        Me.cboAdj4816_2A43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A43"}
        Me.cboAdj4816_2A42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A42"}
        Me.cboAdj4816_2A41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A41"}
        Me.cboAdj4816_2A40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A40"}
        Me.cboAdj4816_2A3F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3F"}
        Me.cboAdj4816_2A14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A14"}
        Me.cboAdj4816_2A13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A13"}
        Me.cboAdj4816_2A12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A12"}
        Me.cboAdj4816_2A11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A11"}
        Me.cboAdj4816_2A10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A10"}
        Me.cboAdj4816_2A0F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0F"}
        Me.cboAdj4816_2A0E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0E"}
        Me.cboAdj4816_2A0D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0D"}
        Me.cboAdj4816_2A0C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0C"}
        Me.cboAdj4816_2A3E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3E"}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20"}
        Me.lblAdjMode_111 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_111"}
        Me.cboAdj4816_2A0B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0B"}
        Me.lblAdjMode_101 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_101"}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10"}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9"}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7"}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6"}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5"}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4"}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3"}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2"}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1"}
        Me.cboAdj4816_2A3D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3D"}
        Me.cboAdj4816_2A3C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3C"}
        Me.cboAdj4816_2A3B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3B"}
        Me.cboAdj4816_2A3A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A3A"}
        Me.cboAdj4816_2A39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A39"}
        Me.cboAdj4816_2A38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A38"}
        Me.cboAdj4816_2A37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A37"}
        Me.cboAdj4819_RxTune_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_35"}
        Me.cboAdj4819_RxTune_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_34"}
        Me.cboAdj4819_RxTune_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_33"}
        Me.cboAdj4819_RxTune_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_32"}
        Me.cboAdj4819_RxTune_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_31"}
        Me.cboAdj4819_RxTune_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_30"}
        Me.Label461 = New System.Windows.Forms.Label() With {.Name = "Label461"}
        Me.Label462 = New System.Windows.Forms.Label() With {.Name = "Label462"}
        Me.Label463 = New System.Windows.Forms.Label() With {.Name = "Label463"}
        Me.Label464 = New System.Windows.Forms.Label() With {.Name = "Label464"}
        Me.Label465 = New System.Windows.Forms.Label() With {.Name = "Label465"}
        Me.Label466 = New System.Windows.Forms.Label() With {.Name = "Label466"}
        Me.Label467 = New System.Windows.Forms.Label() With {.Name = "Label467"}
        Me.Label468 = New System.Windows.Forms.Label() With {.Name = "Label468"}
        Me.Label469 = New System.Windows.Forms.Label() With {.Name = "Label469"}
        Me.cboAdj4819_RxTune_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_29"}
        Me.cboAdj4819_RxTune_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_28"}
        Me.cboAdj4819_RxTune_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_27"}
        Me.cboAdj4819_RxTune_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_26"}
        Me.cboAdj4819_RxTune_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_25"}
        Me.cboAdj4819_RxTune_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_24"}
        Me.cboAdj4819_RxTune_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_23"}
        Me.cboAdj4819_RxTune_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_22"}
        Me.cboAdj4819_RxTune_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_21"}
        Me.cboAdj4819_RxTune_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_20"}
        Me.Label470 = New System.Windows.Forms.Label() With {.Name = "Label470"}
        Me.Label473 = New System.Windows.Forms.Label() With {.Name = "Label473"}
        Me.Label474 = New System.Windows.Forms.Label() With {.Name = "Label474"}
        Me.Label475 = New System.Windows.Forms.Label() With {.Name = "Label475"}
        Me.Label476 = New System.Windows.Forms.Label() With {.Name = "Label476"}
        Me.Label477 = New System.Windows.Forms.Label() With {.Name = "Label477"}
        Me.Label478 = New System.Windows.Forms.Label() With {.Name = "Label478"}
        Me.Label479 = New System.Windows.Forms.Label() With {.Name = "Label479"}
        Me.Label480 = New System.Windows.Forms.Label() With {.Name = "Label480"}
        Me.Label481 = New System.Windows.Forms.Label() With {.Name = "Label481"}
        Me.cboAdj4819_RxTune_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_19"}
        Me.cboAdj4819_RxTune_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_18"}
        Me.cboAdj4819_RxTune_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_17"}
        Me.cboAdj4819_RxTune_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_16"}
        Me.cboAdj4819_RxTune_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_15"}
        Me.cboAdj4819_RxTune_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_14"}
        Me.cboAdj4819_RxTune_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_13"}
        Me.cboAdj4819_RxTune_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_12"}
        Me.cboAdj4819_RxTune_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_11"}
        Me.cboAdj4819_RxTune_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_10"}
        Me.Label482 = New System.Windows.Forms.Label() With {.Name = "Label482"}
        Me.GroupBox7 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox7"}
        Me.btnAdj4819_SqlAllSet_8 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_8"}
        Me.cboAdj4819_BkLigBright_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_0"}
        Me.TabPage = New System.Windows.Forms.TabPage() With {.Name = "TabPage"}
        Me.cboAdj4816_2A36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A36"}
        Me.cboAdj4816_2A35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A35"}
        Me.cboAdj4816_2A0A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A0A"}
        Me.cboAdj4816_2A09 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A09"}
        Me.cboAdj4816_2A08 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A08"}
        Me.cboAdj4816_2A07 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A07"}
        Me.cboAdj4816_2A06 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A06"}
        Me.cboAdj4816_2A05 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A05"}
        Me.cboAdj4816_2A04 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A04"}
        Me.cboAdj4816_2A03 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A03"}
        Me.cboAdj4816_2A02 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A02"}
        Me.cboAdj4816_2A34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A34"}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8"}
        Me.lblAdjMode_110 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_110"}
        Me.cboAdj4816_2A01 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A01"}
        Me.lblAdjMode_100 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_100"}
        Me.tcAdj4816_0 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_0"}
        Me.TabPage1 = New System.Windows.Forms.TabPage() With {.Name = "TabPage1"}
        Me.TabPage2 = New System.Windows.Forms.TabPage() With {.Name = "TabPage2"}
        Me.tcAdj4816_1 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_1"}
        Me.TabPage4 = New System.Windows.Forms.TabPage() With {.Name = "TabPage4"}
        Me.TabPage5 = New System.Windows.Forms.TabPage() With {.Name = "TabPage5"}
        Me.TabPage6 = New System.Windows.Forms.TabPage() With {.Name = "TabPage6"}
        Me.Label59 = New System.Windows.Forms.Label() With {.Name = "Label59"}
        Me.Label60 = New System.Windows.Forms.Label() With {.Name = "Label60"}
        Me.Label61 = New System.Windows.Forms.Label() With {.Name = "Label61"}
        Me.Label62 = New System.Windows.Forms.Label() With {.Name = "Label62"}
        Me.Label63 = New System.Windows.Forms.Label() With {.Name = "Label63"}
        Me.Label64 = New System.Windows.Forms.Label() With {.Name = "Label64"}
        Me.Label65 = New System.Windows.Forms.Label() With {.Name = "Label65"}
        Me.Label66 = New System.Windows.Forms.Label() With {.Name = "Label66"}
        Me.Label67 = New System.Windows.Forms.Label() With {.Name = "Label67"}
        Me.Label68 = New System.Windows.Forms.Label() With {.Name = "Label68"}
        Me.Label69 = New System.Windows.Forms.Label() With {.Name = "Label69"}
        Me.Label70 = New System.Windows.Forms.Label() With {.Name = "Label70"}
        Me.Label71 = New System.Windows.Forms.Label() With {.Name = "Label71"}
        Me.Label72 = New System.Windows.Forms.Label() With {.Name = "Label72"}
        Me.Label73 = New System.Windows.Forms.Label() With {.Name = "Label73"}
        Me.Label74 = New System.Windows.Forms.Label() With {.Name = "Label74"}
        Me.Label75 = New System.Windows.Forms.Label() With {.Name = "Label75"}
        Me.Label76 = New System.Windows.Forms.Label() With {.Name = "Label76"}
        Me.Label77 = New System.Windows.Forms.Label() With {.Name = "Label77"}
        Me.Label78 = New System.Windows.Forms.Label() With {.Name = "Label78"}
        Me.Label79 = New System.Windows.Forms.Label() With {.Name = "Label79"}
        Me.Label80 = New System.Windows.Forms.Label() With {.Name = "Label80"}
        Me.Label81 = New System.Windows.Forms.Label() With {.Name = "Label81"}
        Me.Label82 = New System.Windows.Forms.Label() With {.Name = "Label82"}
        Me.Label83 = New System.Windows.Forms.Label() With {.Name = "Label83"}
        Me.Label84 = New System.Windows.Forms.Label() With {.Name = "Label84"}
        Me.Label85 = New System.Windows.Forms.Label() With {.Name = "Label85"}
        Me.Label86 = New System.Windows.Forms.Label() With {.Name = "Label86"}
        Me.Label87 = New System.Windows.Forms.Label() With {.Name = "Label87"}
        Me.Label88 = New System.Windows.Forms.Label() With {.Name = "Label88"}
        Me.cboAdj4816_2A98 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A98"}
        Me.cboAdj4816_2A97 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A97"}
        Me.cboAdj4816_2A96 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A96"}
        Me.cboAdj4816_2A95 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A95"}
        Me.cboAdj4816_2A94 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A94"}
        Me.cboAdj4816_2A93 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A93"}
        Me.cboAdj4816_2A92 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A92"}
        Me.cboAdj4816_2A91 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A91"}
        Me.cboAdj4816_2A7F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7F"}
        Me.cboAdj4816_2A7E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7E"}
        Me.cboAdj4816_2A7D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7D"}
        Me.cboAdj4816_2A7C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7C"}
        Me.cboAdj4816_2AB7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB7"}
        Me.cboAdj4816_2AB6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB6"}
        Me.cboAdj4816_2AB5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB5"}
        Me.cboAdj4816_2AB4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB4"}
        Me.cboAdj4816_2AB3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB3"}
        Me.cboAdj4816_2AB2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB2"}
        Me.cboAdj4816_2AB1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB1"}
        Me.cboAdj4816_2AB0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AB0"}
        Me.cboAdj4816_2AAF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAF"}
        Me.cboAdj4816_2A7B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7B"}
        Me.lblAdjMode_205 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_205"}
        Me.cboAdj4816_2AAE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAE"}
        Me.lblAdjMode_204 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_204"}
        Me.Label95 = New System.Windows.Forms.Label() With {.Name = "Label95"}
        Me.Label96 = New System.Windows.Forms.Label() With {.Name = "Label96"}
        Me.Label97 = New System.Windows.Forms.Label() With {.Name = "Label97"}
        Me.Label98 = New System.Windows.Forms.Label() With {.Name = "Label98"}
        Me.Label99 = New System.Windows.Forms.Label() With {.Name = "Label99"}
        Me.Label100 = New System.Windows.Forms.Label() With {.Name = "Label100"}
        Me.Label101 = New System.Windows.Forms.Label() With {.Name = "Label101"}
        Me.Label102 = New System.Windows.Forms.Label() With {.Name = "Label102"}
        Me.Label103 = New System.Windows.Forms.Label() With {.Name = "Label103"}
        Me.cboAdj4816_2A7A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A7A"}
        Me.cboAdj4816_2A79 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A79"}
        Me.cboAdj4816_2A78 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A78"}
        Me.cboAdj4816_2A77 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A77"}
        Me.cboAdj4816_2A76 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A76"}
        Me.cboAdj4816_2A75 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A75"}
        Me.cboAdj4816_2A74 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A74"}
        Me.cboAdj4816_2A73 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A73"}
        Me.cboAdj4816_2A72 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A72"}
        Me.cboAdj4816_2AAD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAD"}
        Me.cboAdj4816_2AAC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAC"}
        Me.cboAdj4816_2AAB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAB"}
        Me.cboAdj4816_2AAA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AAA"}
        Me.cboAdj4816_2AA9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA9"}
        Me.cboAdj4816_2AA8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA8"}
        Me.cboAdj4816_2AA7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA7"}
        Me.cboAdj4816_2AA6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA6"}
        Me.cboAdj4816_2AA5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA5"}
        Me.cboAdj4816_2A71 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A71"}
        Me.Label104 = New System.Windows.Forms.Label() With {.Name = "Label104"}
        Me.lblAdjMode_203 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_203"}
        Me.cboAdj4816_2AA4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA4"}
        Me.lblAdjMode_202 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_202"}
        Me.Label107 = New System.Windows.Forms.Label() With {.Name = "Label107"}
        Me.Label108 = New System.Windows.Forms.Label() With {.Name = "Label108"}
        Me.Label109 = New System.Windows.Forms.Label() With {.Name = "Label109"}
        Me.Label110 = New System.Windows.Forms.Label() With {.Name = "Label110"}
        Me.Label111 = New System.Windows.Forms.Label() With {.Name = "Label111"}
        Me.Label112 = New System.Windows.Forms.Label() With {.Name = "Label112"}
        Me.Label113 = New System.Windows.Forms.Label() With {.Name = "Label113"}
        Me.Label114 = New System.Windows.Forms.Label() With {.Name = "Label114"}
        Me.Label115 = New System.Windows.Forms.Label() With {.Name = "Label115"}
        Me.cboAdj4816_2A70 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A70"}
        Me.cboAdj4816_2A6F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6F"}
        Me.cboAdj4816_2A6E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6E"}
        Me.cboAdj4816_2A6D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6D"}
        Me.cboAdj4816_2A6C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6C"}
        Me.cboAdj4816_2A6B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6B"}
        Me.cboAdj4816_2A6A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A6A"}
        Me.cboAdj4816_2A69 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A69"}
        Me.cboAdj4816_2A68 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A68"}
        Me.cboAdj4816_2AA3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA3"}
        Me.cboAdj4816_2AA2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA2"}
        Me.cboAdj4816_2AA1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA1"}
        Me.cboAdj4816_2AA0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AA0"}
        Me.cboAdj4816_2A9F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9F"}
        Me.cboAdj4816_2A9E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9E"}
        Me.cboAdj4816_2A9D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9D"}
        Me.cboAdj4816_2A9C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9C"}
        Me.cboAdj4816_2A9B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9B"}
        Me.cboAdj4816_2A67 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A67"}
        Me.Label116 = New System.Windows.Forms.Label() With {.Name = "Label116"}
        Me.lblAdjMode_201 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_201"}
        Me.cboAdj4816_2A9A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A9A"}
        Me.lblAdjMode_200 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_200"}
        Me.TabPage3 = New System.Windows.Forms.TabPage() With {.Name = "TabPage3"}
        Me.chkAdj4816_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_0"}
        Me.btnAdj4816_0 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_0"}
        Me.btnAdj4816_1 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_1"}
        Me.chkAdj4816_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_1"}
        Me.lblAdj4816_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_0"}
        Me.gbAdj4816_0 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_0"}
        Me.ComboBox2 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox2"}
        Me.lblAdjMode_410 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_410"}
        Me.lblAdjMode_409 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_409"}
        Me.lblAdjMode_408 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_408"}
        Me.lblAdjMode_407 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_407"}
        Me.lblAdjMode_406 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_406"}
        Me.lblAdjMode_405 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_405"}
        Me.lblAdjMode_404 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_404"}
        Me.lblAdjMode_403 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_403"}
        Me.lblAdjMode_402 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_402"}
        Me.cboAdj4816_2AFF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFF"}
        Me.cboAdj4816_2AFE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFE"}
        Me.cboAdj4816_2AFD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFD"}
        Me.cboAdj4816_2AFC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFC"}
        Me.cboAdj4816_2AFB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFB"}
        Me.cboAdj4816_2AFA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AFA"}
        Me.cboAdj4816_2AF9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF9"}
        Me.cboAdj4816_2AF8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF8"}
        Me.cboAdj4816_2AF7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF7"}
        Me.cboAdj4816_2AF4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF4"}
        Me.cboAdj4816_2AF3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF3"}
        Me.cboAdj4816_2AF2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF2"}
        Me.cboAdj4816_2AF1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF1"}
        Me.cboAdj4816_2AF0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF0"}
        Me.cboAdj4816_2AEF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AEF"}
        Me.cboAdj4816_2AEE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AEE"}
        Me.cboAdj4816_2AED = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AED"}
        Me.cboAdj4816_2AEC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AEC"}
        Me.cboAdj4816_2AF6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF6"}
        Me.lblAdjMode_401 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_401"}
        Me.lblAdjMode_301 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_301"}
        Me.cboAdj4816_2AEB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AEB"}
        Me.lblAdjMode_300 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_300"}
        Me.btnAdj4816_2 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_2"}
        Me.btnAdj4816_3 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_3"}
        Me.btnAdj4816_4 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_4"}
        Me.GroupBox4 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox4"}
        Me.radBatPara_84_30 = New System.Windows.Forms.RadioButton() With {.Name = "radBatPara_84_30"}
        Me.radBatPara_42_30 = New System.Windows.Forms.RadioButton() With {.Name = "radBatPara_42_30"}
        Me.GroupBox5 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox5"}
        Me.radEncKey_1004 = New System.Windows.Forms.RadioButton() With {.Name = "radEncKey_1004"}
        Me.radEncKey_1003 = New System.Windows.Forms.RadioButton() With {.Name = "radEncKey_1003"}
        Me.radEncKey_1002 = New System.Windows.Forms.RadioButton() With {.Name = "radEncKey_1002"}
        Me.radEncKey_1001 = New System.Windows.Forms.RadioButton() With {.Name = "radEncKey_1001"}
        Me.Label119 = New System.Windows.Forms.Label() With {.Name = "Label119"}
        Me.cboAdj4816_2F89 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2F89"}
        Me.GroupBox6 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox6"}
        Me.Label120 = New System.Windows.Forms.Label() With {.Name = "Label120"}
        Me.Label121 = New System.Windows.Forms.Label() With {.Name = "Label121"}
        Me.Label122 = New System.Windows.Forms.Label() With {.Name = "Label122"}
        Me.Label123 = New System.Windows.Forms.Label() With {.Name = "Label123"}
        Me.cboAdj4816_2AE9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE9"}
        Me.cboAdj4816_2AE8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE8"}
        Me.cboAdj4816_2AE7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE7"}
        Me.cboAdj4816_2AE6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE6"}
        Me.cboAdj4816_2AE5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE5"}
        Me.Label124 = New System.Windows.Forms.Label() With {.Name = "Label124"}
        Me.Label125 = New System.Windows.Forms.Label() With {.Name = "Label125"}
        Me.cboAdj4816_2AE4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AE4"}
        Me.Label126 = New System.Windows.Forms.Label() With {.Name = "Label126"}
        Me.chkAdj4816_2AD0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_2AD0"}
        Me.cboAdj4816_2B06 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B06"}
        Me.cboAdj4816_2B01 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B01"}
        Me.cboAdj4816_2B02 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B02"}
        Me.cboAdj4816_2B03 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B03"}
        Me.cboAdj4816_2B04 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B04"}
        Me.cboAdj4816_2B05 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B05"}
        Me.Label200 = New System.Windows.Forms.Label() With {.Name = "Label200"}
        Me.cboAdj4816_2B07 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B07"}
        Me.Label201 = New System.Windows.Forms.Label() With {.Name = "Label201"}
        Me.cboAdj4816_2B08 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B08"}
        Me.Label202 = New System.Windows.Forms.Label() With {.Name = "Label202"}
        Me.cboAdj4816_2B09 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B09"}
        Me.Label203 = New System.Windows.Forms.Label() With {.Name = "Label203"}
        Me.cboAdj4816_2B0A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0A"}
        Me.Label204 = New System.Windows.Forms.Label() With {.Name = "Label204"}
        Me.cboAdj4816_2B0B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0B"}
        Me.Label205 = New System.Windows.Forms.Label() With {.Name = "Label205"}
        Me.lblAdjMode_106 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_106"}
        Me.lblAdjMode_105 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_105"}
        Me.Label207 = New System.Windows.Forms.Label() With {.Name = "Label207"}
        Me.cboAdj4816_2B0C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0C"}
        Me.Label208 = New System.Windows.Forms.Label() With {.Name = "Label208"}
        Me.cboAdj4816_2B0D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0D"}
        Me.Label209 = New System.Windows.Forms.Label() With {.Name = "Label209"}
        Me.cboAdj4816_2B0E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0E"}
        Me.Label210 = New System.Windows.Forms.Label() With {.Name = "Label210"}
        Me.cboAdj4816_2B0F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B0F"}
        Me.Label211 = New System.Windows.Forms.Label() With {.Name = "Label211"}
        Me.cboAdj4816_2B10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B10"}
        Me.Label212 = New System.Windows.Forms.Label() With {.Name = "Label212"}
        Me.cboAdj4816_2B11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B11"}
        Me.Label213 = New System.Windows.Forms.Label() With {.Name = "Label213"}
        Me.cboAdj4816_2B12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B12"}
        Me.Label214 = New System.Windows.Forms.Label() With {.Name = "Label214"}
        Me.cboAdj4816_2B13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B13"}
        Me.Label215 = New System.Windows.Forms.Label() With {.Name = "Label215"}
        Me.cboAdj4816_2B14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B14"}
        Me.Label216 = New System.Windows.Forms.Label() With {.Name = "Label216"}
        Me.cboAdj4816_2B15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B15"}
        Me.Label217 = New System.Windows.Forms.Label() With {.Name = "Label217"}
        Me.lblAdjMode_107 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_107"}
        Me.Label219 = New System.Windows.Forms.Label() With {.Name = "Label219"}
        Me.cboAdj4816_2B16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B16"}
        Me.Label220 = New System.Windows.Forms.Label() With {.Name = "Label220"}
        Me.cboAdj4816_2B17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B17"}
        Me.Label221 = New System.Windows.Forms.Label() With {.Name = "Label221"}
        Me.cboAdj4816_2B18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B18"}
        Me.Label222 = New System.Windows.Forms.Label() With {.Name = "Label222"}
        Me.cboAdj4816_2B19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B19"}
        Me.Label223 = New System.Windows.Forms.Label() With {.Name = "Label223"}
        Me.cboAdj4816_2B1A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1A"}
        Me.Label224 = New System.Windows.Forms.Label() With {.Name = "Label224"}
        Me.cboAdj4816_2B1B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1B"}
        Me.Label225 = New System.Windows.Forms.Label() With {.Name = "Label225"}
        Me.cboAdj4816_2B1C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1C"}
        Me.Label226 = New System.Windows.Forms.Label() With {.Name = "Label226"}
        Me.cboAdj4816_2B1D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1D"}
        Me.Label227 = New System.Windows.Forms.Label() With {.Name = "Label227"}
        Me.cboAdj4816_2B1E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1E"}
        Me.Label228 = New System.Windows.Forms.Label() With {.Name = "Label228"}
        Me.cboAdj4816_2B1F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B1F"}
        Me.Label229 = New System.Windows.Forms.Label() With {.Name = "Label229"}
        Me.lblAdjMode_108 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_108"}
        Me.Label231 = New System.Windows.Forms.Label() With {.Name = "Label231"}
        Me.cboAdj4816_2B20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B20"}
        Me.Label232 = New System.Windows.Forms.Label() With {.Name = "Label232"}
        Me.cboAdj4816_2B21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B21"}
        Me.Label233 = New System.Windows.Forms.Label() With {.Name = "Label233"}
        Me.cboAdj4816_2B22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B22"}
        Me.Label234 = New System.Windows.Forms.Label() With {.Name = "Label234"}
        Me.cboAdj4816_2B23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B23"}
        Me.Label235 = New System.Windows.Forms.Label() With {.Name = "Label235"}
        Me.cboAdj4816_2B24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B24"}
        Me.Label236 = New System.Windows.Forms.Label() With {.Name = "Label236"}
        Me.cboAdj4816_2B25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B25"}
        Me.Label237 = New System.Windows.Forms.Label() With {.Name = "Label237"}
        Me.cboAdj4816_2B26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B26"}
        Me.Label238 = New System.Windows.Forms.Label() With {.Name = "Label238"}
        Me.cboAdj4816_2B27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B27"}
        Me.Label239 = New System.Windows.Forms.Label() With {.Name = "Label239"}
        Me.cboAdj4816_2B28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B28"}
        Me.Label240 = New System.Windows.Forms.Label() With {.Name = "Label240"}
        Me.cboAdj4816_2B29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B29"}
        Me.Label241 = New System.Windows.Forms.Label() With {.Name = "Label241"}
        Me.lblAdjMode_109 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_109"}
        Me.Label243 = New System.Windows.Forms.Label() With {.Name = "Label243"}
        Me.cboAdj4816_2B2A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2A"}
        Me.Label244 = New System.Windows.Forms.Label() With {.Name = "Label244"}
        Me.cboAdj4816_2B2B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2B"}
        Me.Label245 = New System.Windows.Forms.Label() With {.Name = "Label245"}
        Me.cboAdj4816_2B2C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2C"}
        Me.Label246 = New System.Windows.Forms.Label() With {.Name = "Label246"}
        Me.cboAdj4816_2B2D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2D"}
        Me.cboAdj4816_2B2E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2E"}
        Me.cboAdj4816_2B2F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B2F"}
        Me.cboAdj4816_2B32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B32"}
        Me.cboAdj4816_2B30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B30"}
        Me.cboAdj4816_2B31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B31"}
        Me.cboAdj4816_2A66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A66"}
        Me.cboAdj4816_2A33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A33"}
        Me.cboAdj4816_2B33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B33"}
        Me.tcAdj4816_2 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_2"}
        Me.TabPage8 = New System.Windows.Forms.TabPage() With {.Name = "TabPage8"}
        Me.lblAdjMode_210 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_210"}
        Me.cboAdj4816_2B9A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9A"}
        Me.Label248 = New System.Windows.Forms.Label() With {.Name = "Label248"}
        Me.lblAdjMode_211 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_211"}
        Me.lblAdjMode_212 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_212"}
        Me.lblAdjMode_213 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_213"}
        Me.Label250 = New System.Windows.Forms.Label() With {.Name = "Label250"}
        Me.Label251 = New System.Windows.Forms.Label() With {.Name = "Label251"}
        Me.Label252 = New System.Windows.Forms.Label() With {.Name = "Label252"}
        Me.cboAdj4816_2B67 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B67"}
        Me.Label253 = New System.Windows.Forms.Label() With {.Name = "Label253"}
        Me.cboAdj4816_2B9B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9B"}
        Me.Label254 = New System.Windows.Forms.Label() With {.Name = "Label254"}
        Me.cboAdj4816_2B95 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B95"}
        Me.cboAdj4816_2B96 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B96"}
        Me.cboAdj4816_2B97 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B97"}
        Me.cboAdj4816_2B98 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B98"}
        Me.Label291 = New System.Windows.Forms.Label() With {.Name = "Label291"}
        Me.cboAdj4816_2B94 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B94"}
        Me.cboAdj4816_2B71 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B71"}
        Me.cboAdj4816_2B68 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B68"}
        Me.cboAdj4816_2B69 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B69"}
        Me.cboAdj4816_2B6A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6A"}
        Me.cboAdj4816_2B6B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6B"}
        Me.cboAdj4816_2B6C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6C"}
        Me.cboAdj4816_2B6D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6D"}
        Me.cboAdj4816_2B6E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6E"}
        Me.cboAdj4816_2B6F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B6F"}
        Me.cboAdj4816_2B70 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B70"}
        Me.cboAdj4816_2B93 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B93"}
        Me.cboAdj4816_2BA5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA5"}
        Me.cboAdj4816_2B9C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9C"}
        Me.cboAdj4816_2B9D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9D"}
        Me.cboAdj4816_2B9E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9E"}
        Me.cboAdj4816_2B9F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B9F"}
        Me.cboAdj4816_2BA0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA0"}
        Me.cboAdj4816_2BA1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA1"}
        Me.cboAdj4816_2BA2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA2"}
        Me.cboAdj4816_2BA3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA3"}
        Me.cboAdj4816_2BA4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA4"}
        Me.cboAdj4816_2B92 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B92"}
        Me.cboAdj4816_2BA6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA6"}
        Me.cboAdj4816_2B91 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B91"}
        Me.cboAdj4816_2BA7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA7"}
        Me.cboAdj4816_2B90 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B90"}
        Me.cboAdj4816_2BA8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA8"}
        Me.cboAdj4816_2BCB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BCB"}
        Me.cboAdj4816_2BA9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BA9"}
        Me.cboAdj4816_2BCA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BCA"}
        Me.cboAdj4816_2BAA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAA"}
        Me.cboAdj4816_2BC9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC9"}
        Me.cboAdj4816_2BAB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAB"}
        Me.cboAdj4816_2BC8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC8"}
        Me.cboAdj4816_2BAC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAC"}
        Me.cboAdj4816_2BC7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC7"}
        Me.cboAdj4816_2BAD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAD"}
        Me.cboAdj4816_2BC6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC6"}
        Me.cboAdj4816_2B72 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B72"}
        Me.cboAdj4816_2BC5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC5"}
        Me.cboAdj4816_2B73 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B73"}
        Me.cboAdj4816_2BC4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC4"}
        Me.cboAdj4816_2B74 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B74"}
        Me.cboAdj4816_2BC3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC3"}
        Me.cboAdj4816_2B75 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B75"}
        Me.cboAdj4816_2B8F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8F"}
        Me.cboAdj4816_2B76 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B76"}
        Me.lblAdjMode_219 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_219"}
        Me.cboAdj4816_2B77 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B77"}
        Me.cboAdj4816_2BC2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC2"}
        Me.cboAdj4816_2B78 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B78"}
        Me.lblAdjMode_218 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_218"}
        Me.cboAdj4816_2B79 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B79"}
        Me.cboAdj4816_2B8E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8E"}
        Me.cboAdj4816_2B7A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7A"}
        Me.cboAdj4816_2B8D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8D"}
        Me.Label294 = New System.Windows.Forms.Label() With {.Name = "Label294"}
        Me.cboAdj4816_2B8C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8C"}
        Me.Label295 = New System.Windows.Forms.Label() With {.Name = "Label295"}
        Me.cboAdj4816_2B8B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8B"}
        Me.Label296 = New System.Windows.Forms.Label() With {.Name = "Label296"}
        Me.cboAdj4816_2B8A = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B8A"}
        Me.Label297 = New System.Windows.Forms.Label() With {.Name = "Label297"}
        Me.cboAdj4816_2B89 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B89"}
        Me.Label298 = New System.Windows.Forms.Label() With {.Name = "Label298"}
        Me.cboAdj4816_2B88 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B88"}
        Me.Label299 = New System.Windows.Forms.Label() With {.Name = "Label299"}
        Me.cboAdj4816_2B87 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B87"}
        Me.Label300 = New System.Windows.Forms.Label() With {.Name = "Label300"}
        Me.cboAdj4816_2B86 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B86"}
        Me.Label301 = New System.Windows.Forms.Label() With {.Name = "Label301"}
        Me.cboAdj4816_2BC1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC1"}
        Me.Label302 = New System.Windows.Forms.Label() With {.Name = "Label302"}
        Me.cboAdj4816_2BC0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BC0"}
        Me.lblAdjMode_214 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_214"}
        Me.cboAdj4816_2BBF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBF"}
        Me.cboAdj4816_2BAE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAE"}
        Me.cboAdj4816_2BBE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBE"}
        Me.lblAdjMode_215 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_215"}
        Me.cboAdj4816_2BBD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBD"}
        Me.cboAdj4816_2B7B = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7B"}
        Me.cboAdj4816_2BBC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBC"}
        Me.cboAdj4816_2BAF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BAF"}
        Me.cboAdj4816_2BBB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBB"}
        Me.cboAdj4816_2BB0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB0"}
        Me.cboAdj4816_2BBA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BBA"}
        Me.cboAdj4816_2BB1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB1"}
        Me.cboAdj4816_2BB9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB9"}
        Me.cboAdj4816_2BB2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB2"}
        Me.cboAdj4816_2B85 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B85"}
        Me.cboAdj4816_2BB3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB3"}
        Me.lblAdjMode_217 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_217"}
        Me.cboAdj4816_2BB4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB4"}
        Me.cboAdj4816_2BB8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB8"}
        Me.cboAdj4816_2BB5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB5"}
        Me.lblAdjMode_216 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_216"}
        Me.cboAdj4816_2BB6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB6"}
        Me.cboAdj4816_2B84 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B84"}
        Me.cboAdj4816_2BB7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BB7"}
        Me.cboAdj4816_2B83 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B83"}
        Me.cboAdj4816_2B7C = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7C"}
        Me.cboAdj4816_2B82 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B82"}
        Me.cboAdj4816_2B7D = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7D"}
        Me.cboAdj4816_2B81 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B81"}
        Me.cboAdj4816_2B7E = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7E"}
        Me.cboAdj4816_2B80 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B80"}
        Me.cboAdj4816_2B7F = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B7F"}
        Me.cboAdj4816_2Acc = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2Acc"}
        Me.cboAdj4816_2A99 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2A99"}
        Me.gbAdj4816_1 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_1"}
        Me.ComboBox102 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox102"}
        Me.lblAdjMode_510 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_510"}
        Me.lblAdjMode_509 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_509"}
        Me.lblAdjMode_508 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_508"}
        Me.lblAdjMode_507 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_507"}
        Me.lblAdjMode_506 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_506"}
        Me.lblAdjMode_505 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_505"}
        Me.lblAdjMode_504 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_504"}
        Me.lblAdjMode_503 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_503"}
        Me.lblAdjMode_502 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_502"}
        Me.cboAdj4816_2BFF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFF"}
        Me.cboAdj4816_2BFE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFE"}
        Me.cboAdj4816_2BFD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFD"}
        Me.cboAdj4816_2BFC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFC"}
        Me.cboAdj4816_2BFB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFB"}
        Me.cboAdj4816_2BFA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BFA"}
        Me.cboAdj4816_2BF9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF9"}
        Me.cboAdj4816_2BF8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF8"}
        Me.cboAdj4816_2BF7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF7"}
        Me.cboAdj4816_2BF4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF4"}
        Me.cboAdj4816_2BF3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF3"}
        Me.cboAdj4816_2BF2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF2"}
        Me.cboAdj4816_2BF1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF1"}
        Me.cboAdj4816_2BF0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF0"}
        Me.cboAdj4816_2BEF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BEF"}
        Me.cboAdj4816_2BEE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BEE"}
        Me.cboAdj4816_2BED = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BED"}
        Me.cboAdj4816_2BEC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BEC"}
        Me.cboAdj4816_2BF6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF6"}
        Me.lblAdjMode_501 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_501"}
        Me.lblAdjMode_303 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_303"}
        Me.cboAdj4816_2BEB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BEB"}
        Me.lblAdjMode_302 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_302"}
        Me.cboAdj4816_2BCC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BCC"}
        Me.cboAdj4816_2B99 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2B99"}
        Me.TabPage9 = New System.Windows.Forms.TabPage() With {.Name = "TabPage9"}
        Me.gbMemory_0 = New System.Windows.Forms.GroupBox() With {.Name = "gbMemory_0"}
        Me.btnAdj4816_6 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_6"}
        Me.btnAdj4816_5 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_5"}
        Me.btnAdj4816_8 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_8"}
        Me.btnAdj4816_7 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_7"}
        Me.lblAdj4816_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_1"}
        Me.gbMemory_1 = New System.Windows.Forms.GroupBox() With {.Name = "gbMemory_1"}
        Me.radSs_ZiMo_1 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ZiMo_1"}
        Me.radSs_ZiMo_0 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ZiMo_0"}
        Me.btnAdj4816_9 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_9"}
        Me.lblAdjMode_600 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_600"}
        Me.cboAdj4816_AnChip = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AnChip"}
        Me.chkAdj4816_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_2"}
        Me.GroupBox2 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox2"}
        Me.chkAdj4816_6 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_6"}
        Me.chkAdj4816_5 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_5"}
        Me.chkAdj4816_4 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_4"}
        Me.chkAdj4816_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_3"}
        Me.lblAdjMode_500 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_500"}
        Me.cboAdj4816_2BEA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BEA"}
        Me.cboAdj4816_2BF5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2BF5"}
        Me.lblAdjMode_400 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_400"}
        Me.cboAdj4816_2AEA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AEA"}
        Me.cboAdj4816_2AF5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2AF5"}
        Me.btnAdj4816_10 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_10"}
        Me.TabPage10 = New System.Windows.Forms.TabPage() With {.Name = "TabPage10"}
        Me.gbAdj4816_2 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_2"}
        Me.cboAdj4816_0D5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0D5"}
        Me.lblAdjMode_701 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_701"}
        Me.cboAdj4816_0D4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0D4"}
        Me.lblAdjMode_700 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_700"}
        Me.gbAdj4816_3 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_3"}
        Me.chkAdj4816_8 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_8"}
        Me.Label33 = New System.Windows.Forms.Label() With {.Name = "Label33"}
        Me.Label34 = New System.Windows.Forms.Label() With {.Name = "Label34"}
        Me.Label45 = New System.Windows.Forms.Label() With {.Name = "Label45"}
        Me.Label46 = New System.Windows.Forms.Label() With {.Name = "Label46"}
        Me.cboAdj4816_0DE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DE"}
        Me.cboAdj4816_0DD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DD"}
        Me.cboAdj4816_0DC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DC"}
        Me.cboAdj4816_0DB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DB"}
        Me.cboAdj4816_0DA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DA"}
        Me.Label57 = New System.Windows.Forms.Label() With {.Name = "Label57"}
        Me.lblAdjMode_702 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_702"}
        Me.chkAdj4816_7 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_7"}
        Me.gbAdj4816_4 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_4"}
        Me.chkAdj4816_9 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_9"}
        Me.cboAdj4816_0D7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0D7"}
        Me.lblAdjMode_703 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_703"}
        Me.cboAdj4816_0E0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E0"}
        Me.lblAdjMode_705 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_705"}
        Me.cboAdj4816_0DF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0DF"}
        Me.lblAdjMode_704 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_704"}
        Me.cboAdj4816_0E4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E4"}
        Me.cboAdj4816_0E3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E3"}
        Me.cboAdj4816_0E2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E2"}
        Me.cboAdj4816_0E1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E1"}
        Me.lblAdjMode_706 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_706"}
        Me.cboAdj4816_0E8_L = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E8_L"}
        Me.cboAdj4816_0E7_L = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E7_L"}
        Me.cboAdj4816_0E6_L = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E6_L"}
        Me.cboAdj4816_0E5_L = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E5_L"}
        Me.lblAdjMode_708 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_708"}
        Me.cboAdj4816_0E8_H = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E8_H"}
        Me.cboAdj4816_0E7_H = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E7_H"}
        Me.cboAdj4816_0E6_H = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E6_H"}
        Me.cboAdj4816_0E5_H = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_0E5_H"}
        Me.lblAdjMode_707 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_707"}
        Me.btnAdj4816_11 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_11"}
        Me.btnAdj4816_13 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_13"}
        Me.btnAdj4816_12 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_12"}
        Me.btnAdj4816_14 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_14"}
        Me.gbHighPwrAllSet = New System.Windows.Forms.GroupBox() With {.Name = "gbHighPwrAllSet"}
        Me.btnAdj4816_15 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_15"}
        Me.cboAdj4816_AllSet_9AF2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF2"}
        Me.lblHighPwrSetValue = New System.Windows.Forms.Label() With {.Name = "lblHighPwrSetValue"}
        Me.cboAdj4816_AllSet_9AF1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF1"}
        Me.lblHighPwrEndFre = New System.Windows.Forms.Label() With {.Name = "lblHighPwrEndFre"}
        Me.cboAdj4816_AllSet_9AF0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF0"}
        Me.lblHighPwrStartFre = New System.Windows.Forms.Label() With {.Name = "lblHighPwrStartFre"}
        Me.gbMidPwrAllSet = New System.Windows.Forms.GroupBox() With {.Name = "gbMidPwrAllSet"}
        Me.btnAdj4816_16 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_16"}
        Me.cboAdj4816_AllSet_9AF5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF5"}
        Me.lblMidPwrSetValue = New System.Windows.Forms.Label() With {.Name = "lblMidPwrSetValue"}
        Me.cboAdj4816_AllSet_9AF4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF4"}
        Me.lblMidPwrEndFre = New System.Windows.Forms.Label() With {.Name = "lblMidPwrEndFre"}
        Me.cboAdj4816_AllSet_9AF3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF3"}
        Me.lblMidPwrStartFre = New System.Windows.Forms.Label() With {.Name = "lblMidPwrStartFre"}
        Me.gbLowPwrAllSet = New System.Windows.Forms.GroupBox() With {.Name = "gbLowPwrAllSet"}
        Me.btnAdj4816_17 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_17"}
        Me.cboAdj4816_AllSet_9AF8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF8"}
        Me.lblLowPwrSetValue = New System.Windows.Forms.Label() With {.Name = "lblLowPwrSetValue"}
        Me.cboAdj4816_AllSet_9AF7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF7"}
        Me.lblLowPwrEndFre = New System.Windows.Forms.Label() With {.Name = "lblLowPwrEndFre"}
        Me.cboAdj4816_AllSet_9AF6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF6"}
        Me.lblLowPwrStartFre = New System.Windows.Forms.Label() With {.Name = "lblLowPwrStartFre"}
        Me.gbWideAllSet = New System.Windows.Forms.GroupBox() With {.Name = "gbWideAllSet"}
        Me.cboAdj4816_AllSet_9AFC = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFC"}
        Me.lblWideNoise = New System.Windows.Forms.Label() With {.Name = "lblWideNoise"}
        Me.btnAdj4816_18 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_18"}
        Me.cboAdj4816_AllSet_9AFB = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFB"}
        Me.lblWideSig = New System.Windows.Forms.Label() With {.Name = "lblWideSig"}
        Me.cboAdj4816_AllSet_9AFA = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFA"}
        Me.lblWideEndFre = New System.Windows.Forms.Label() With {.Name = "lblWideEndFre"}
        Me.cboAdj4816_AllSet_9AF9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AF9"}
        Me.lblWideStartFre = New System.Windows.Forms.Label() With {.Name = "lblWideStartFre"}
        Me.gbNarrowAllSet = New System.Windows.Forms.GroupBox() With {.Name = "gbNarrowAllSet"}
        Me.cboAdj4816_AllSet_9B00 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9B00"}
        Me.lblNarrowNoise = New System.Windows.Forms.Label() With {.Name = "lblNarrowNoise"}
        Me.btnAdj4816_19 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_19"}
        Me.cboAdj4816_AllSet_9AFF = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFF"}
        Me.lblNarrowSig = New System.Windows.Forms.Label() With {.Name = "lblNarrowSig"}
        Me.cboAdj4816_AllSet_9AFE = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFE"}
        Me.lblNarrowEndFre = New System.Windows.Forms.Label() With {.Name = "lblNarrowEndFre"}
        Me.cboAdj4816_AllSet_9AFD = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_AllSet_9AFD"}
        Me.lblNarrowStartFre = New System.Windows.Forms.Label() With {.Name = "lblNarrowStartFre"}
        Me.btnAdj4816_20 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_20"}
        Me.tcAdj4816_3 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_3"}
        Me.tpAdjPara_0 = New System.Windows.Forms.TabPage() With {.Name = "tpAdjPara_0"}
        Me.tpRelatedPara_1 = New System.Windows.Forms.TabPage() With {.Name = "tpRelatedPara_1"}
        Me.tcAdj4816_4 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_4"}
        Me.tpPwr_0 = New System.Windows.Forms.TabPage() With {.Name = "tpPwr_0"}
        Me.tpSql_1 = New System.Windows.Forms.TabPage() With {.Name = "tpSql_1"}
        Me.GroupBox8 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox8"}
        Me.Label353 = New System.Windows.Forms.Label() With {.Name = "Label353"}
        Me.cboAdj4819_AdjThresSql_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_5"}
        Me.Label354 = New System.Windows.Forms.Label() With {.Name = "Label354"}
        Me.cboAdj4819_AdjThresSql_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_4"}
        Me.Label355 = New System.Windows.Forms.Label() With {.Name = "Label355"}
        Me.cboAdj4819_AdjThresSql_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_0"}
        Me.cboAdj4819_AdjThresSql_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_3"}
        Me.Label356 = New System.Windows.Forms.Label() With {.Name = "Label356"}
        Me.Label357 = New System.Windows.Forms.Label() With {.Name = "Label357"}
        Me.cboAdj4819_AdjThresSql_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_1"}
        Me.cboAdj4819_AdjThresSql_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjThresSql_2"}
        Me.Label358 = New System.Windows.Forms.Label() With {.Name = "Label358"}
        Me.tpDevVolume_3 = New System.Windows.Forms.TabPage() With {.Name = "tpDevVolume_3"}
        Me.tpKey_4 = New System.Windows.Forms.TabPage() With {.Name = "tpKey_4"}
        Me.lblAdj4819_AdKeyPwrOnLong = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeyPwrOnLong"}
        Me.lblAdj4819_AdKeyPwrOnShort = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeyPwrOnShort"}
        Me.lblAdj4819_AdKeySk8Long = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk8Long"}
        Me.lblAdj4819_AdKeySk8Short = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk8Short"}
        Me.lblAdj4819_AdKeySk7Long = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk7Long"}
        Me.lblAdj4819_AdKeySk7Short = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk7Short"}
        Me.lblAdj4819_AdKeySk6Long = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk6Long"}
        Me.lblAdj4819_AdKeySk6Short = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk6Short"}
        Me.lblAdj4819_AdKeySk5Long = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk5Long"}
        Me.lblAdj4819_AdKeySk5Short = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk5Short"}
        Me.lblAdj4819_AdKeySk4Long = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk4Long"}
        Me.cboAdj4819_AdKeySk4Long = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk4Long"}
        Me.lblAdj4819_AdKeySk4Short = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeySk4Short"}
        Me.cboAdj4819_AdKeySk4Short = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk4Short"}
        Me.lblAdj4819_AdKeyCnt = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_AdKeyCnt"}
        Me.chkAdj4819_AdKeyCnt = New System.Windows.Forms.ComboBox() With {.Name = "chkAdj4819_AdKeyCnt"}
        Me.chkAdj4819_AdKeyEnable = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_AdKeyEnable"}
        Me.tpSqlLevel_5 = New System.Windows.Forms.TabPage() With {.Name = "tpSqlLevel_5"}
        Me.chkAdj4819_LongPreShortTime = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_LongPreShortTime"}
        Me.chkAdj4819_SwiChEntDetFre = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_SwiChEntDetFre"}
        Me.Label539 = New System.Windows.Forms.Label() With {.Name = "Label539"}
        Me.cboWlFreqSel = New System.Windows.Forms.ComboBox() With {.Name = "cboWlFreqSel"}
        Me.Label540 = New System.Windows.Forms.Label() With {.Name = "Label540"}
        Me.cboCompanyIdSel = New System.Windows.Forms.ComboBox() With {.Name = "cboCompanyIdSel"}
        Me.chkCompanyIdAllowModify = New System.Windows.Forms.CheckBox() With {.Name = "chkCompanyIdAllowModify"}
        Me.chkAdj4816_TxCloseLamp = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_TxCloseLamp"}
        Me.Label541 = New System.Windows.Forms.Label() With {.Name = "Label541"}
        Me.chkAdj4819_PwrOnSk3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_PwrOnSk3"}
        Me.Label542 = New System.Windows.Forms.Label() With {.Name = "Label542"}
        Me.Label543 = New System.Windows.Forms.Label() With {.Name = "Label543"}
        Me.chkAdj4816_AfPwrRevCtl = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_AfPwrRevCtl"}
        Me.cboAdj4816_EncKeySort = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_EncKeySort"}
        Me.cboAdj4816_LcdSort = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_LcdSort"}
        Me.txtAdj4819_CompanyId = New System.Windows.Forms.TextBox() With {.Name = "txtAdj4819_CompanyId"}
        Me.cboAdj4819_TxPowerTotalAdjDat = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_TxPowerTotalAdjDat"}
        Me.cboAdj4819_FreOffsetAdjDat = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_FreOffsetAdjDat"}
        Me.chkAdj4819_TxPowerTotalAdjEnable = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_TxPowerTotalAdjEnable"}
        Me.chkAdj4819_FreOffsetAdjEnable = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_FreOffsetAdjEnable"}
        Me.cboAdj4816_2FF3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_2FF3"}
        Me.Label549 = New System.Windows.Forms.Label() With {.Name = "Label549"}
        Me.Label550 = New System.Windows.Forms.Label() With {.Name = "Label550"}
        Me.chkAdj4819_ForcePfKeySwiCh = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_ForcePfKeySwiCh"}
        Me.Label551 = New System.Windows.Forms.Label() With {.Name = "Label551"}
        Me.tcAdj4816_5 = New System.Windows.Forms.TabControl() With {.Name = "tcAdj4816_5"}
        Me.tbHiPwr_0 = New System.Windows.Forms.TabPage() With {.Name = "tbHiPwr_0"}
        Me.tbMiPwr_1 = New System.Windows.Forms.TabPage() With {.Name = "tbMiPwr_1"}
        Me.tbLoPwr_2 = New System.Windows.Forms.TabPage() With {.Name = "tbLoPwr_2"}
        Me.cboAdj4819_PwrHigh_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_1"}
        Me.Label176 = New System.Windows.Forms.Label() With {.Name = "Label176"}
        Me.cboAdj4819_PwrHigh_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_0"}
        Me.cboAdj4819_PwrHigh_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_2"}
        Me.cboAdj4819_PwrHigh_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_3"}
        Me.cboAdj4819_PwrHigh_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_4"}
        Me.cboAdj4819_PwrHigh_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_5"}
        Me.cboAdj4819_PwrHigh_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_6"}
        Me.cboAdj4819_PwrHigh_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_7"}
        Me.cboAdj4819_PwrHigh_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_8"}
        Me.cboAdj4819_PwrHigh_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_9"}
        Me.cboAdj4819_PwrHigh_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_11"}
        Me.Label583 = New System.Windows.Forms.Label() With {.Name = "Label583"}
        Me.cboAdj4819_PwrHigh_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_10"}
        Me.cboAdj4819_PwrHigh_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_12"}
        Me.cboAdj4819_PwrHigh_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_13"}
        Me.cboAdj4819_PwrHigh_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_14"}
        Me.cboAdj4819_PwrHigh_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_15"}
        Me.cboAdj4819_PwrHigh_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_16"}
        Me.cboAdj4819_PwrHigh_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_17"}
        Me.cboAdj4819_PwrHigh_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_18"}
        Me.cboAdj4819_PwrHigh_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_19"}
        Me.cboAdj4819_PwrHigh_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_21"}
        Me.Label594 = New System.Windows.Forms.Label() With {.Name = "Label594"}
        Me.cboAdj4819_PwrHigh_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_20"}
        Me.cboAdj4819_PwrHigh_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_22"}
        Me.cboAdj4819_PwrHigh_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_23"}
        Me.cboAdj4819_PwrHigh_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_24"}
        Me.cboAdj4819_PwrHigh_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_25"}
        Me.cboAdj4819_PwrHigh_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_26"}
        Me.cboAdj4819_PwrHigh_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_27"}
        Me.cboAdj4819_PwrHigh_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_28"}
        Me.cboAdj4819_PwrHigh_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_29"}
        Me.cboAdj4819_PwrHigh_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_31"}
        Me.Label595 = New System.Windows.Forms.Label() With {.Name = "Label595"}
        Me.cboAdj4819_PwrHigh_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_30"}
        Me.cboAdj4819_PwrHigh_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_32"}
        Me.cboAdj4819_PwrHigh_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_33"}
        Me.cboAdj4819_PwrHigh_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_34"}
        Me.cboAdj4819_PwrHigh_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_35"}
        Me.cboAdj4819_PwrHigh_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_36"}
        Me.cboAdj4819_PwrHigh_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_37"}
        Me.cboAdj4819_PwrHigh_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_38"}
        Me.cboAdj4819_PwrHigh_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_39"}
        Me.cboAdj4819_PwrHigh_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_41"}
        Me.Label596 = New System.Windows.Forms.Label() With {.Name = "Label596"}
        Me.cboAdj4819_PwrHigh_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_40"}
        Me.cboAdj4819_PwrHigh_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_42"}
        Me.cboAdj4819_PwrHigh_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_43"}
        Me.cboAdj4819_PwrHigh_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_44"}
        Me.cboAdj4819_PwrHigh_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_45"}
        Me.cboAdj4819_PwrHigh_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_46"}
        Me.cboAdj4819_PwrHigh_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_47"}
        Me.cboAdj4819_PwrHigh_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_48"}
        Me.cboAdj4819_PwrHigh_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_49"}
        Me.cboAdj4819_PwrHigh_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_51"}
        Me.Label597 = New System.Windows.Forms.Label() With {.Name = "Label597"}
        Me.cboAdj4819_PwrHigh_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_50"}
        Me.cboAdj4819_PwrHigh_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_52"}
        Me.cboAdj4819_PwrHigh_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_53"}
        Me.cboAdj4819_PwrHigh_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_54"}
        Me.cboAdj4819_PwrHigh_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_55"}
        Me.cboAdj4819_PwrHigh_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_56"}
        Me.cboAdj4819_PwrHigh_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_57"}
        Me.cboAdj4819_PwrHigh_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_58"}
        Me.cboAdj4819_PwrHigh_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_59"}
        Me.cboAdj4819_PwrHigh_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_61"}
        Me.Label598 = New System.Windows.Forms.Label() With {.Name = "Label598"}
        Me.cboAdj4819_PwrHigh_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_60"}
        Me.cboAdj4819_PwrHigh_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_62"}
        Me.cboAdj4819_PwrHigh_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_63"}
        Me.cboAdj4819_PwrHigh_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_64"}
        Me.cboAdj4819_PwrHigh_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_65"}
        Me.cboAdj4819_PwrHigh_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrHigh_66"}
        Me.cboAdj4819_PwrMid_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_61"}
        Me.Label613 = New System.Windows.Forms.Label() With {.Name = "Label613"}
        Me.cboAdj4819_PwrMid_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_60"}
        Me.cboAdj4819_PwrMid_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_62"}
        Me.cboAdj4819_PwrMid_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_63"}
        Me.cboAdj4819_PwrMid_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_64"}
        Me.cboAdj4819_PwrMid_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_65"}
        Me.cboAdj4819_PwrMid_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_66"}
        Me.cboAdj4819_PwrMid_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_51"}
        Me.Label624 = New System.Windows.Forms.Label() With {.Name = "Label624"}
        Me.cboAdj4819_PwrMid_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_50"}
        Me.cboAdj4819_PwrMid_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_52"}
        Me.cboAdj4819_PwrMid_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_53"}
        Me.cboAdj4819_PwrMid_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_54"}
        Me.cboAdj4819_PwrMid_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_55"}
        Me.cboAdj4819_PwrMid_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_56"}
        Me.cboAdj4819_PwrMid_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_57"}
        Me.cboAdj4819_PwrMid_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_58"}
        Me.cboAdj4819_PwrMid_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_59"}
        Me.cboAdj4819_PwrMid_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_41"}
        Me.Label635 = New System.Windows.Forms.Label() With {.Name = "Label635"}
        Me.cboAdj4819_PwrMid_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_40"}
        Me.cboAdj4819_PwrMid_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_42"}
        Me.cboAdj4819_PwrMid_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_43"}
        Me.cboAdj4819_PwrMid_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_44"}
        Me.cboAdj4819_PwrMid_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_45"}
        Me.cboAdj4819_PwrMid_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_46"}
        Me.cboAdj4819_PwrMid_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_47"}
        Me.cboAdj4819_PwrMid_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_48"}
        Me.cboAdj4819_PwrMid_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_49"}
        Me.cboAdj4819_PwrMid_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_31"}
        Me.Label646 = New System.Windows.Forms.Label() With {.Name = "Label646"}
        Me.cboAdj4819_PwrMid_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_30"}
        Me.cboAdj4819_PwrMid_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_32"}
        Me.cboAdj4819_PwrMid_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_33"}
        Me.cboAdj4819_PwrMid_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_34"}
        Me.cboAdj4819_PwrMid_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_35"}
        Me.cboAdj4819_PwrMid_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_36"}
        Me.cboAdj4819_PwrMid_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_37"}
        Me.cboAdj4819_PwrMid_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_38"}
        Me.cboAdj4819_PwrMid_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_39"}
        Me.cboAdj4819_PwrMid_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_21"}
        Me.Label657 = New System.Windows.Forms.Label() With {.Name = "Label657"}
        Me.cboAdj4819_PwrMid_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_20"}
        Me.cboAdj4819_PwrMid_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_22"}
        Me.cboAdj4819_PwrMid_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_23"}
        Me.cboAdj4819_PwrMid_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_24"}
        Me.cboAdj4819_PwrMid_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_25"}
        Me.cboAdj4819_PwrMid_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_26"}
        Me.cboAdj4819_PwrMid_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_27"}
        Me.cboAdj4819_PwrMid_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_28"}
        Me.cboAdj4819_PwrMid_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_29"}
        Me.cboAdj4819_PwrMid_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_11"}
        Me.Label668 = New System.Windows.Forms.Label() With {.Name = "Label668"}
        Me.cboAdj4819_PwrMid_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_10"}
        Me.cboAdj4819_PwrMid_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_12"}
        Me.cboAdj4819_PwrMid_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_13"}
        Me.cboAdj4819_PwrMid_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_14"}
        Me.cboAdj4819_PwrMid_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_15"}
        Me.cboAdj4819_PwrMid_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_16"}
        Me.cboAdj4819_PwrMid_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_17"}
        Me.cboAdj4819_PwrMid_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_18"}
        Me.cboAdj4819_PwrMid_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_19"}
        Me.cboAdj4819_PwrMid_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_1"}
        Me.Label669 = New System.Windows.Forms.Label() With {.Name = "Label669"}
        Me.cboAdj4819_PwrMid_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrMid_0"}
        Me.cboAdj4819_PwrLow_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_31"}
        Me.Label720 = New System.Windows.Forms.Label() With {.Name = "Label720"}
        Me.cboAdj4819_PwrLow_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_30"}
        Me.cboAdj4819_PwrLow_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_32"}
        Me.cboAdj4819_PwrLow_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_33"}
        Me.cboAdj4819_PwrLow_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_34"}
        Me.cboAdj4819_PwrLow_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_35"}
        Me.cboAdj4819_PwrLow_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_36"}
        Me.cboAdj4819_PwrLow_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_37"}
        Me.cboAdj4819_PwrLow_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_38"}
        Me.cboAdj4819_PwrLow_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_39"}
        Me.cboAdj4819_PwrLow_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_21"}
        Me.Label731 = New System.Windows.Forms.Label() With {.Name = "Label731"}
        Me.cboAdj4819_PwrLow_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_20"}
        Me.cboAdj4819_PwrLow_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_22"}
        Me.cboAdj4819_PwrLow_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_23"}
        Me.cboAdj4819_PwrLow_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_24"}
        Me.cboAdj4819_PwrLow_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_25"}
        Me.cboAdj4819_PwrLow_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_26"}
        Me.cboAdj4819_PwrLow_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_27"}
        Me.cboAdj4819_PwrLow_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_28"}
        Me.cboAdj4819_PwrLow_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_29"}
        Me.cboAdj4819_PwrLow_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_11"}
        Me.Label742 = New System.Windows.Forms.Label() With {.Name = "Label742"}
        Me.cboAdj4819_PwrLow_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_10"}
        Me.cboAdj4819_PwrLow_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_12"}
        Me.cboAdj4819_PwrLow_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_13"}
        Me.cboAdj4819_PwrLow_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_14"}
        Me.cboAdj4819_PwrLow_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_15"}
        Me.cboAdj4819_PwrLow_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_16"}
        Me.cboAdj4819_PwrLow_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_17"}
        Me.cboAdj4819_PwrLow_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_18"}
        Me.cboAdj4819_PwrLow_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_19"}
        Me.cboAdj4819_PwrLow_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_1"}
        Me.Label743 = New System.Windows.Forms.Label() With {.Name = "Label743"}
        Me.cboAdj4819_PwrLow_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_0"}
        Me.cboAdj4819_PwrLow_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_2"}
        Me.cboAdj4819_PwrLow_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_3"}
        Me.cboAdj4819_PwrLow_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_4"}
        Me.cboAdj4819_PwrLow_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_5"}
        Me.cboAdj4819_PwrLow_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_6"}
        Me.cboAdj4819_PwrLow_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_7"}
        Me.cboAdj4819_PwrLow_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_8"}
        Me.cboAdj4819_PwrLow_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrLow_9"}
        Me.GroupBox3 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox3"}
        Me.cboAdj4819_AdjWideSql_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_66"}
        Me.cboAdj4819_AdjWideSql_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_65"}
        Me.cboAdj4819_AdjWideSql_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_64"}
        Me.cboAdj4819_AdjWideSql_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_63"}
        Me.cboAdj4819_AdjWideSql_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_62"}
        Me.cboAdj4819_AdjWideSql_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_61"}
        Me.cboAdj4819_AdjNarrSql_66 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_66"}
        Me.cboAdj4819_AdjNarrSql_65 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_65"}
        Me.cboAdj4819_AdjNarrSql_64 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_64"}
        Me.cboAdj4819_AdjNarrSql_63 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_63"}
        Me.cboAdj4819_AdjNarrSql_62 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_62"}
        Me.cboAdj4819_AdjNarrSql_61 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_61"}
        Me.cboAdj4819_AdjWideSql_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_60"}
        Me.Label372 = New System.Windows.Forms.Label() With {.Name = "Label372"}
        Me.cboAdj4819_AdjNarrSql_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_60"}
        Me.Label373 = New System.Windows.Forms.Label() With {.Name = "Label373"}
        Me.cboAdj4819_AdjWideSql_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_9"}
        Me.cboAdj4819_AdjWideSql_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_8"}
        Me.cboAdj4819_AdjWideSql_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_7"}
        Me.cboAdj4819_AdjWideSql_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_6"}
        Me.cboAdj4819_AdjWideSql_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_5"}
        Me.cboAdj4819_AdjWideSql_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_4"}
        Me.cboAdj4819_AdjWideSql_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_3"}
        Me.cboAdj4819_AdjWideSql_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_2"}
        Me.cboAdj4819_AdjWideSql_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_1"}
        Me.cboAdj4819_AdjNarrSql_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_9"}
        Me.cboAdj4819_AdjNarrSql_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_8"}
        Me.cboAdj4819_AdjNarrSql_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_7"}
        Me.cboAdj4819_AdjNarrSql_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_6"}
        Me.cboAdj4819_AdjNarrSql_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_5"}
        Me.cboAdj4819_AdjNarrSql_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_4"}
        Me.cboAdj4819_AdjNarrSql_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_3"}
        Me.cboAdj4819_AdjNarrSql_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_2"}
        Me.cboAdj4819_AdjNarrSql_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_1"}
        Me.cboAdj4819_AdjWideSql_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_0"}
        Me.Label384 = New System.Windows.Forms.Label() With {.Name = "Label384"}
        Me.cboAdj4819_AdjNarrSql_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_0"}
        Me.Label385 = New System.Windows.Forms.Label() With {.Name = "Label385"}
        Me.ComboBox36 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox36"}
        Me.ComboBox37 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox37"}
        Me.cboAdj4819_AdjWideSql_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_59"}
        Me.cboAdj4819_AdjWideSql_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_58"}
        Me.cboAdj4819_AdjWideSql_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_57"}
        Me.cboAdj4819_AdjWideSql_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_56"}
        Me.cboAdj4819_AdjWideSql_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_55"}
        Me.cboAdj4819_AdjWideSql_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_54"}
        Me.cboAdj4819_AdjWideSql_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_53"}
        Me.cboAdj4819_AdjWideSql_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_52"}
        Me.cboAdj4819_AdjWideSql_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_51"}
        Me.cboAdj4819_AdjNarrSql_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_59"}
        Me.cboAdj4819_AdjNarrSql_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_58"}
        Me.cboAdj4819_AdjNarrSql_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_57"}
        Me.cboAdj4819_AdjNarrSql_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_56"}
        Me.cboAdj4819_AdjNarrSql_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_55"}
        Me.cboAdj4819_AdjNarrSql_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_54"}
        Me.cboAdj4819_AdjNarrSql_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_53"}
        Me.cboAdj4819_AdjNarrSql_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_52"}
        Me.cboAdj4819_AdjNarrSql_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_51"}
        Me.cboAdj4819_AdjWideSql_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_50"}
        Me.Label416 = New System.Windows.Forms.Label() With {.Name = "Label416"}
        Me.cboAdj4819_AdjNarrSql_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_50"}
        Me.Label417 = New System.Windows.Forms.Label() With {.Name = "Label417"}
        Me.cboAdj4819_AdjWideSql_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_49"}
        Me.cboAdj4819_AdjWideSql_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_48"}
        Me.cboAdj4819_AdjWideSql_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_47"}
        Me.cboAdj4819_AdjWideSql_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_46"}
        Me.cboAdj4819_AdjWideSql_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_45"}
        Me.cboAdj4819_AdjWideSql_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_44"}
        Me.cboAdj4819_AdjWideSql_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_43"}
        Me.cboAdj4819_AdjWideSql_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_42"}
        Me.cboAdj4819_AdjWideSql_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_41"}
        Me.cboAdj4819_AdjNarrSql_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_49"}
        Me.cboAdj4819_AdjNarrSql_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_48"}
        Me.cboAdj4819_AdjNarrSql_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_47"}
        Me.cboAdj4819_AdjNarrSql_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_46"}
        Me.cboAdj4819_AdjNarrSql_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_45"}
        Me.cboAdj4819_AdjNarrSql_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_44"}
        Me.cboAdj4819_AdjNarrSql_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_43"}
        Me.cboAdj4819_AdjNarrSql_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_42"}
        Me.cboAdj4819_AdjNarrSql_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_41"}
        Me.cboAdj4819_AdjWideSql_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_40"}
        Me.Label418 = New System.Windows.Forms.Label() With {.Name = "Label418"}
        Me.cboAdj4819_AdjNarrSql_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_40"}
        Me.Label419 = New System.Windows.Forms.Label() With {.Name = "Label419"}
        Me.cboAdj4819_AdjWideSql_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_39"}
        Me.cboAdj4819_AdjWideSql_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_38"}
        Me.cboAdj4819_AdjWideSql_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_37"}
        Me.cboAdj4819_AdjWideSql_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_36"}
        Me.cboAdj4819_AdjWideSql_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_35"}
        Me.cboAdj4819_AdjWideSql_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_34"}
        Me.cboAdj4819_AdjWideSql_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_33"}
        Me.cboAdj4819_AdjWideSql_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_32"}
        Me.cboAdj4819_AdjWideSql_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_31"}
        Me.cboAdj4819_AdjNarrSql_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_39"}
        Me.cboAdj4819_AdjNarrSql_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_38"}
        Me.cboAdj4819_AdjNarrSql_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_37"}
        Me.cboAdj4819_AdjNarrSql_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_36"}
        Me.cboAdj4819_AdjNarrSql_35 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_35"}
        Me.cboAdj4819_AdjNarrSql_34 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_34"}
        Me.cboAdj4819_AdjNarrSql_33 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_33"}
        Me.cboAdj4819_AdjNarrSql_32 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_32"}
        Me.cboAdj4819_AdjNarrSql_31 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_31"}
        Me.cboAdj4819_AdjWideSql_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_30"}
        Me.Label420 = New System.Windows.Forms.Label() With {.Name = "Label420"}
        Me.cboAdj4819_AdjNarrSql_30 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_30"}
        Me.Label421 = New System.Windows.Forms.Label() With {.Name = "Label421"}
        Me.cboAdj4819_AdjWideSql_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_29"}
        Me.cboAdj4819_AdjWideSql_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_28"}
        Me.cboAdj4819_AdjWideSql_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_27"}
        Me.cboAdj4819_AdjWideSql_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_26"}
        Me.cboAdj4819_AdjWideSql_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_25"}
        Me.cboAdj4819_AdjWideSql_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_24"}
        Me.cboAdj4819_AdjWideSql_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_23"}
        Me.cboAdj4819_AdjWideSql_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_22"}
        Me.cboAdj4819_AdjWideSql_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_21"}
        Me.cboAdj4819_AdjNarrSql_29 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_29"}
        Me.cboAdj4819_AdjNarrSql_28 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_28"}
        Me.cboAdj4819_AdjNarrSql_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_27"}
        Me.cboAdj4819_AdjNarrSql_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_26"}
        Me.cboAdj4819_AdjNarrSql_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_25"}
        Me.cboAdj4819_AdjNarrSql_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_24"}
        Me.cboAdj4819_AdjNarrSql_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_23"}
        Me.cboAdj4819_AdjNarrSql_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_22"}
        Me.cboAdj4819_AdjNarrSql_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_21"}
        Me.cboAdj4819_AdjWideSql_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_20"}
        Me.Label432 = New System.Windows.Forms.Label() With {.Name = "Label432"}
        Me.cboAdj4819_AdjNarrSql_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_20"}
        Me.Label433 = New System.Windows.Forms.Label() With {.Name = "Label433"}
        Me.cboAdj4819_AdjWideSql_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_19"}
        Me.cboAdj4819_AdjWideSql_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_18"}
        Me.cboAdj4819_AdjWideSql_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_17"}
        Me.cboAdj4819_AdjWideSql_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_16"}
        Me.cboAdj4819_AdjWideSql_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_15"}
        Me.cboAdj4819_AdjWideSql_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_14"}
        Me.cboAdj4819_AdjWideSql_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_13"}
        Me.cboAdj4819_AdjWideSql_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_12"}
        Me.cboAdj4819_AdjWideSql_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_11"}
        Me.cboAdj4819_AdjNarrSql_19 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_19"}
        Me.cboAdj4819_AdjNarrSql_18 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_18"}
        Me.cboAdj4819_AdjNarrSql_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_17"}
        Me.cboAdj4819_AdjNarrSql_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_16"}
        Me.cboAdj4819_AdjNarrSql_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_15"}
        Me.cboAdj4819_AdjNarrSql_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_14"}
        Me.cboAdj4819_AdjNarrSql_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_13"}
        Me.cboAdj4819_AdjNarrSql_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_12"}
        Me.cboAdj4819_AdjNarrSql_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_11"}
        Me.cboAdj4819_AdjWideSql_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjWideSql_10"}
        Me.Label444 = New System.Windows.Forms.Label() With {.Name = "Label444"}
        Me.cboAdj4819_AdjNarrSql_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjNarrSql_10"}
        Me.Label445 = New System.Windows.Forms.Label() With {.Name = "Label445"}
        Me.btnAdj4819_PwrAllSet_0 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_PwrAllSet_0"}
        Me.lblAdj4819_PwrAllSet_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_0"}
        Me.lblAdj4819_PwrAllSet_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_1"}
        Me.cboAdj4819_PwrAllSet_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_1"}
        Me.cboAdj4819_PwrAllSet_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_0"}
        Me.cboAdj4819_PwrAllSet_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_2"}
        Me.btnAdj4819_PwrAllSet_1 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_PwrAllSet_1"}
        Me.lblAdj4819_PwrAllSet_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_2"}
        Me.lblAdj4819_PwrAllSet_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_3"}
        Me.cboAdj4819_PwrAllSet_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_4"}
        Me.cboAdj4819_PwrAllSet_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_3"}
        Me.cboAdj4819_PwrAllSet_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_5"}
        Me.btnAdj4819_PwrAllSet_2 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_PwrAllSet_2"}
        Me.lblAdj4819_PwrAllSet_4 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_4"}
        Me.lblAdj4819_PwrAllSet_5 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrAllSet_5"}
        Me.cboAdj4819_PwrAllSet_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_7"}
        Me.cboAdj4819_PwrAllSet_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_6"}
        Me.cboAdj4819_PwrAllSet_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_PwrAllSet_8"}
        Me.btnAdj4819_SqlAllSet_1 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_1"}
        Me.btnAdj4819_SqlAllSet_0 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_0"}
        Me.lblAdj4819_SqlAllSet_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_SqlAllSet_0"}
        Me.lblAdj4819_SqlAllSet_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_SqlAllSet_2"}
        Me.lblAdj4819_SqlAllSet_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_SqlAllSet_1"}
        Me.cboAdj4819_SqlAllSet_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_SqlAllSet_1"}
        Me.cboAdj4819_SqlAllSet_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_SqlAllSet_3"}
        Me.cboAdj4819_SqlAllSet_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_SqlAllSet_0"}
        Me.cboAdj4819_SqlAllSet_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_SqlAllSet_2"}
        Me.gbAdj4816_13 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_13"}
        Me.cboAdj4819_AdjVox_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_0"}
        Me.lblAdjMode_824 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_824"}
        Me.lblAdjMode_826 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_826"}
        Me.cboAdj4819_AdjVox_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_1"}
        Me.cboAdj4819_AdjVox_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_2"}
        Me.cboAdj4819_AdjVox_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_3"}
        Me.cboAdj4819_AdjVox_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_4"}
        Me.cboAdj4819_AdjVox_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_5"}
        Me.lblAdjMode_827 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_827"}
        Me.lblAdjMode_828 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_828"}
        Me.lblAdjMode_829 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_829"}
        Me.lblAdjMode_830 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_830"}
        Me.lblAdjMode_825 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_825"}
        Me.lblAdjMode_832 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_832"}
        Me.cboAdj4819_AdjVox_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_7"}
        Me.cboAdj4819_AdjVox_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_8"}
        Me.cboAdj4819_AdjVox_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_9"}
        Me.cboAdj4819_AdjVox_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_10"}
        Me.lblAdjMode_833 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_833"}
        Me.lblAdjMode_834 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_834"}
        Me.lblAdjMode_835 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_835"}
        Me.lblAdjMode_831 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_831"}
        Me.cboAdj4819_AdjVox_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdjVox_6"}
        Me.gbAdj4816_12 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_12"}
        Me.lblAdjMode_823 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_823"}
        Me.cboAdj4819_RxResp_3000Hz = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxResp_3000Hz"}
        Me.lblAdjMode_822 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_822"}
        Me.cboAdj4819_RxResp_300Hz = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxResp_300Hz"}
        Me.lblAdjMode_821 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_821"}
        Me.cboAdj4819_TxResp_3000Hz = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_TxResp_3000Hz"}
        Me.lblAdjMode_820 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_820"}
        Me.cboAdj4819_TxResp_300Hz = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_TxResp_300Hz"}
        Me.gbAdj4816_11 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_11"}
        Me.cboAdj4819_VolLevel5_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel5_4819"}
        Me.cboAdj4819_VolLevel6_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel6_4819"}
        Me.cboAdj4819_VolLevel7_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel7_4819"}
        Me.cboAdj4819_VolLevel8_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel8_4819"}
        Me.cboAdj4819_VolLevel9_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel9_4819"}
        Me.cboAdj4819_VolLevel10_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel10_4819"}
        Me.lblAdjMode_813 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_813"}
        Me.lblAdjMode_808 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_808"}
        Me.lblAdjMode_815 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_815"}
        Me.cboAdj4819_Wide_Compand = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_Wide_Compand"}
        Me.cboAdj4819_VolLevel1_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel1_4819"}
        Me.cboAdj4819_Narr_Compand = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_Narr_Compand"}
        Me.cboAdj4819_VolLevel2_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel2_4819"}
        Me.lblAdjMode_812 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_812"}
        Me.cboAdj4819_VolLevel3_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel3_4819"}
        Me.lblAdjMode_RxVol_Narrow_Gain1 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_RxVol_Narrow_Gain1"}
        Me.cboAdj4819_VolLevel4_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel4_4819"}
        Me.cboAdj4819_RxVol_Narrow_Gain1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Narrow_Gain1"}
        Me.lblAdjMode_816 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_816"}
        Me.lblAdjMode_810 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_810"}
        Me.lblAdjMode_817 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_817"}
        Me.cboAdj4819_RxVol_Narrow_Gain2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Narrow_Gain2"}
        Me.lblAdjMode_818 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_818"}
        Me.lblAdjMode_811 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_811"}
        Me.lblAdjMode_819 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_819"}
        Me.cboAdj4819_RxVol_Narrow_Dac12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Narrow_Dac12"}
        Me.lblAdjMode_814 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_814"}
        Me.cboAdj4819_VolLevel0_4819 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_VolLevel0_4819"}
        Me.cboAdj4819_RxVol_Wide_Dac12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Wide_Dac12"}
        Me.lblAdjMode_807 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_807"}
        Me.cboAdj4819_RxVol_Wide_Gain2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Wide_Gain2"}
        Me.lblAdjMode_806 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_806"}
        Me.lblAdjMode_RxVol_Wide_Gain1 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_RxVol_Wide_Gain1"}
        Me.cboAdj4819_RxVol_Wide_Gain1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Wide_Gain1"}
        Me.gbAdj4816_10 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_10"}
        Me.lblAdjMode_804 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_804"}
        Me.lblAdjMode_801 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_801"}
        Me.cboAdj4819_ModuSens_Coarse = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ModuSens_Coarse"}
        Me.lblAdjMode_802 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_802"}
        Me.cboAdj4819_CtcssDev = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_CtcssDev"}
        Me.cboAdj4819_ModuSens_Fine = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ModuSens_Fine"}
        Me.lblAdjMode_800 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_800"}
        Me.lblAdjMode_803 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_803"}
        Me.cboAdj4819_DcsDev = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_DcsDev"}
        Me.cboAdj4819_MicSens = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_MicSens"}
        Me.tpOthers_6 = New System.Windows.Forms.TabPage() With {.Name = "tpOthers_6"}
        Me.gbAdj4816_14 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_14"}
        Me.cboAdj4819_WideSql_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_0"}
        Me.lblAdjMode_846 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_846"}
        Me.cboAdj4819_NarrSql_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_0"}
        Me.ComboBox28 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox28"}
        Me.lblAdjMode_845 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_845"}
        Me.lblAdjMode_844 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_844"}
        Me.lblAdjMode_843 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_843"}
        Me.lblAdjMode_842 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_842"}
        Me.lblAdjMode_841 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_841"}
        Me.lblAdjMode_840 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_840"}
        Me.lblAdjMode_839 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_839"}
        Me.lblAdjMode_838 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_838"}
        Me.lblAdjMode_837 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_837"}
        Me.cboAdj4819_WideSql_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_10"}
        Me.cboAdj4819_WideSql_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_9"}
        Me.cboAdj4819_WideSql_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_8"}
        Me.cboAdj4819_WideSql_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_7"}
        Me.cboAdj4819_WideSql_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_6"}
        Me.cboAdj4819_WideSql_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_5"}
        Me.cboAdj4819_WideSql_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_4"}
        Me.cboAdj4819_WideSql_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_3"}
        Me.cboAdj4819_WideSql_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_2"}
        Me.cboAdj4819_NarrSql_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_10"}
        Me.cboAdj4819_NarrSql_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_9"}
        Me.cboAdj4819_NarrSql_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_8"}
        Me.cboAdj4819_NarrSql_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_7"}
        Me.cboAdj4819_NarrSql_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_6"}
        Me.cboAdj4819_NarrSql_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_5"}
        Me.cboAdj4819_NarrSql_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_4"}
        Me.cboAdj4819_NarrSql_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_3"}
        Me.cboAdj4819_NarrSql_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_2"}
        Me.cboAdj4819_WideSql_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_WideSql_1"}
        Me.lblAdjMode_836 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_836"}
        Me.lblAdjMode_848 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_848"}
        Me.cboAdj4819_NarrSql_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_NarrSql_1"}
        Me.lblAdjMode_847 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_847"}
        Me.btnAdj4819_SqlAllSet_2 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_2"}
        Me.btnAdj4819_SqlAllSet_3 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_3"}
        Me.btnAdj4819_SqlAllSet_4 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_4"}
        Me.btnAdj4819_SqlAllSet_5 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_5"}
        Me.gbAdj4816_16 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_16"}
        Me.radAdj4819_BatCfg_20 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_20"}
        Me.radAdj4819_BatCfg_18 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_18"}
        Me.radAdj4819_BatCfg_16 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_16"}
        Me.radAdj4819_BatCfg_19 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_19"}
        Me.radAdj4819_BatCfg_17 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_17"}
        Me.radAdj4819_BatCfg_0 = New System.Windows.Forms.RadioButton() With {.Name = "radAdj4819_BatCfg_0"}
        Me.btnAdj4819_SqlAllSet_7 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_7"}
        Me.btnAdj4819_SqlAllSet_6 = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_SqlAllSet_6"}
        Me.chkAdj4819_TxPower4819Output = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_TxPower4819Output"}
        Me.lblAdjMode_865 = New System.Windows.Forms.Label() With {.Name = "lblAdjMode_865"}
        Me.cboAdj4819_EndToneDev = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_EndToneDev"}
        Me.chkAdj4816_10 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_10"}
        Me.tpRxTune_2 = New System.Windows.Forms.TabPage() With {.Name = "tpRxTune_2"}
        Me.btnAdj4819_RxTuneAllSet = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_RxTuneAllSet"}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21"}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22"}
        Me.cboAdj4819_RxTuneAllSet_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTuneAllSet_1"}
        Me.cboAdj4819_RxTuneAllSet_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTuneAllSet_0"}
        Me.cboAdj4819_RxTuneAllSet_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTuneAllSet_2"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.Label94 = New System.Windows.Forms.Label() With {.Name = "Label94"}
        Me.cboAdj4819_RxTune_60 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_60"}
        Me.Label117 = New System.Windows.Forms.Label() With {.Name = "Label117"}
        Me.Label118 = New System.Windows.Forms.Label() With {.Name = "Label118"}
        Me.Label127 = New System.Windows.Forms.Label() With {.Name = "Label127"}
        Me.Label175 = New System.Windows.Forms.Label() With {.Name = "Label175"}
        Me.Label193 = New System.Windows.Forms.Label() With {.Name = "Label193"}
        Me.Label321 = New System.Windows.Forms.Label() With {.Name = "Label321"}
        Me.Label322 = New System.Windows.Forms.Label() With {.Name = "Label322"}
        Me.Label323 = New System.Windows.Forms.Label() With {.Name = "Label323"}
        Me.Label324 = New System.Windows.Forms.Label() With {.Name = "Label324"}
        Me.cboAdj4819_RxTune_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_9"}
        Me.cboAdj4819_RxTune_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_8"}
        Me.cboAdj4819_RxTune_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_7"}
        Me.cboAdj4819_RxTune_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_6"}
        Me.cboAdj4819_RxTune_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_5"}
        Me.cboAdj4819_RxTune_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_4"}
        Me.cboAdj4819_RxTune_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_3"}
        Me.cboAdj4819_RxTune_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_2"}
        Me.cboAdj4819_RxTune_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_1"}
        Me.cboAdj4819_RxTune_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_0"}
        Me.Label325 = New System.Windows.Forms.Label() With {.Name = "Label325"}
        Me.ComboBox55 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox55"}
        Me.ComboBox56 = New System.Windows.Forms.ComboBox() With {.Name = "ComboBox56"}
        Me.Label338 = New System.Windows.Forms.Label() With {.Name = "Label338"}
        Me.Label339 = New System.Windows.Forms.Label() With {.Name = "Label339"}
        Me.Label340 = New System.Windows.Forms.Label() With {.Name = "Label340"}
        Me.Label341 = New System.Windows.Forms.Label() With {.Name = "Label341"}
        Me.Label342 = New System.Windows.Forms.Label() With {.Name = "Label342"}
        Me.Label343 = New System.Windows.Forms.Label() With {.Name = "Label343"}
        Me.Label344 = New System.Windows.Forms.Label() With {.Name = "Label344"}
        Me.Label345 = New System.Windows.Forms.Label() With {.Name = "Label345"}
        Me.Label346 = New System.Windows.Forms.Label() With {.Name = "Label346"}
        Me.Label347 = New System.Windows.Forms.Label() With {.Name = "Label347"}
        Me.Label348 = New System.Windows.Forms.Label() With {.Name = "Label348"}
        Me.Label349 = New System.Windows.Forms.Label() With {.Name = "Label349"}
        Me.Label350 = New System.Windows.Forms.Label() With {.Name = "Label350"}
        Me.Label351 = New System.Windows.Forms.Label() With {.Name = "Label351"}
        Me.Label352 = New System.Windows.Forms.Label() With {.Name = "Label352"}
        Me.Label359 = New System.Windows.Forms.Label() With {.Name = "Label359"}
        Me.Label360 = New System.Windows.Forms.Label() With {.Name = "Label360"}
        Me.Label361 = New System.Windows.Forms.Label() With {.Name = "Label361"}
        Me.Label362 = New System.Windows.Forms.Label() With {.Name = "Label362"}
        Me.Label363 = New System.Windows.Forms.Label() With {.Name = "Label363"}
        Me.Label364 = New System.Windows.Forms.Label() With {.Name = "Label364"}
        Me.Label446 = New System.Windows.Forms.Label() With {.Name = "Label446"}
        Me.Label447 = New System.Windows.Forms.Label() With {.Name = "Label447"}
        Me.Label448 = New System.Windows.Forms.Label() With {.Name = "Label448"}
        Me.Label449 = New System.Windows.Forms.Label() With {.Name = "Label449"}
        Me.Label450 = New System.Windows.Forms.Label() With {.Name = "Label450"}
        Me.Label451 = New System.Windows.Forms.Label() With {.Name = "Label451"}
        Me.Label452 = New System.Windows.Forms.Label() With {.Name = "Label452"}
        Me.Label453 = New System.Windows.Forms.Label() With {.Name = "Label453"}
        Me.Label454 = New System.Windows.Forms.Label() With {.Name = "Label454"}
        Me.cboAdj4819_RxTune_59 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_59"}
        Me.cboAdj4819_RxTune_58 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_58"}
        Me.cboAdj4819_RxTune_57 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_57"}
        Me.cboAdj4819_RxTune_56 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_56"}
        Me.cboAdj4819_RxTune_55 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_55"}
        Me.cboAdj4819_RxTune_54 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_54"}
        Me.cboAdj4819_RxTune_53 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_53"}
        Me.cboAdj4819_RxTune_52 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_52"}
        Me.cboAdj4819_RxTune_51 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_51"}
        Me.cboAdj4819_RxTune_50 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_50"}
        Me.cboAdj4819_RxTune_49 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_49"}
        Me.cboAdj4819_RxTune_48 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_48"}
        Me.cboAdj4819_RxTune_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_47"}
        Me.cboAdj4819_RxTune_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_46"}
        Me.cboAdj4819_RxTune_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_45"}
        Me.cboAdj4819_RxTune_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_44"}
        Me.cboAdj4819_RxTune_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_43"}
        Me.cboAdj4819_RxTune_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_42"}
        Me.cboAdj4819_RxTune_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_41"}
        Me.cboAdj4819_RxTune_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_40"}
        Me.cboAdj4819_RxTune_39 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_39"}
        Me.cboAdj4819_RxTune_38 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_38"}
        Me.cboAdj4819_RxTune_37 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_37"}
        Me.cboAdj4819_RxTune_36 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxTune_36"}
        Me.Label58 = New System.Windows.Forms.Label() With {.Name = "Label58"}
        Me.Label89 = New System.Windows.Forms.Label() With {.Name = "Label89"}
        Me.cboAdj4819_BkLigBright_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_1"}
        Me.cboAdj4819_BkLigBright_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_2"}
        Me.cboAdj4819_BkLigBright_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_3"}
        Me.cboAdj4819_BkLigBright_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_4"}
        Me.Label90 = New System.Windows.Forms.Label() With {.Name = "Label90"}
        Me.Label91 = New System.Windows.Forms.Label() With {.Name = "Label91"}
        Me.Label92 = New System.Windows.Forms.Label() With {.Name = "Label92"}
        Me.Label105 = New System.Windows.Forms.Label() With {.Name = "Label105"}
        Me.Label93 = New System.Windows.Forms.Label() With {.Name = "Label93"}
        Me.cboAdj4819_BkLigBright_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_7"}
        Me.cboAdj4819_BkLigBright_8 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_8"}
        Me.cboAdj4819_BkLigBright_9 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_9"}
        Me.Label106 = New System.Windows.Forms.Label() With {.Name = "Label106"}
        Me.Label326 = New System.Windows.Forms.Label() With {.Name = "Label326"}
        Me.Label337 = New System.Windows.Forms.Label() With {.Name = "Label337"}
        Me.Label455 = New System.Windows.Forms.Label() With {.Name = "Label455"}
        Me.cboAdj4819_BkLigBright_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_5"}
        Me.cboAdj4819_BkLigBright_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_BkLigBright_6"}
        Me.lblSpiStatus_2 = New System.Windows.Forms.Label() With {.Name = "lblSpiStatus_2"}
        Me.lblSpiStatus_1 = New System.Windows.Forms.Label() With {.Name = "lblSpiStatus_1"}
        Me.lblSpiStatus_0 = New System.Windows.Forms.Label() With {.Name = "lblSpiStatus_0"}
        Me.btnAdj4816_21 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_21"}
        Me.Label458 = New System.Windows.Forms.Label() With {.Name = "Label458"}
        Me.Label457 = New System.Windows.Forms.Label() With {.Name = "Label457"}
        Me.Label456 = New System.Windows.Forms.Label() With {.Name = "Label456"}
        Me.Label459 = New System.Windows.Forms.Label() With {.Name = "Label459"}
        Me.chkAdj4819_Use360Key = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Use360Key"}
        Me.cboAdj4819_ChTotalCnt = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ChTotalCnt"}
        Me.Label460 = New System.Windows.Forms.Label() With {.Name = "Label460"}
        Me.cboAdj4819_AdKeyPwrOnLong = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeyPwrOnLong"}
        Me.cboAdj4819_AdKeyPwrOnShort = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeyPwrOnShort"}
        Me.cboAdj4819_AdKeySk8Long = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk8Long"}
        Me.cboAdj4819_AdKeySk8Short = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk8Short"}
        Me.cboAdj4819_AdKeySk7Long = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk7Long"}
        Me.cboAdj4819_AdKeySk7Short = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk7Short"}
        Me.cboAdj4819_AdKeySk6Long = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk6Long"}
        Me.cboAdj4819_AdKeySk6Short = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk6Short"}
        Me.cboAdj4819_AdKeySk5Long = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk5Long"}
        Me.cboAdj4819_AdKeySk5Short = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_AdKeySk5Short"}
        Me.txtAdj4819_SoftId = New System.Windows.Forms.TextBox() With {.Name = "txtAdj4819_SoftId"}
        Me.Label471 = New System.Windows.Forms.Label() With {.Name = "Label471"}
        Me.lblAdj4819_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_0"}
        Me.GroupBox9 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox9"}
        Me.radSs_ChtFont = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChtFont"}
        Me.radSs_ChsFont = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChsFont"}
        Me.radSs_ChsFont_16 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChsFont_16"}
        Me.radSs_ChtFont_16 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChtFont_16"}
        Me.radSs_ChsFont_14 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChsFont_14"}
        Me.radSs_ChtFont_14 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChtFont_14"}
        Me.radSs_ChsFont_24 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChsFont_24"}
        Me.radSs_ChtFont_24 = New System.Windows.Forms.RadioButton() With {.Name = "radSs_ChtFont_24"}
        Me.Label483 = New System.Windows.Forms.Label() With {.Name = "Label483"}
        Me.cboAdj4819_RxVol_Narrow_Dac12_DeNoise = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Narrow_Dac12_DeNoise"}
        Me.cboAdj4819_RxVol_Wide_Dac12_DeNoise = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxVol_Wide_Dac12_DeNoise"}
        Me.Label484 = New System.Windows.Forms.Label() With {.Name = "Label484"}
        Me.Label472 = New System.Windows.Forms.Label() With {.Name = "Label472"}
        Me.cboAdj4819_MicSens_DeNoise = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_MicSens_DeNoise"}
        Me.GroupBox10 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox10"}
        Me.radSs_W25Q128_16MB = New System.Windows.Forms.RadioButton() With {.Name = "radSs_W25Q128_16MB"}
        Me.radSs_W25Q64_8MB = New System.Windows.Forms.RadioButton() With {.Name = "radSs_W25Q64_8MB"}
        Me.radSs_W25Q32_4MB = New System.Windows.Forms.RadioButton() With {.Name = "radSs_W25Q32_4MB"}
        Me.Label485 = New System.Windows.Forms.Label() With {.Name = "Label485"}
        Me.cboAdj4816_DeNoiseModuStatus = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_DeNoiseModuStatus"}
        Me.lblAdj4816_DeNoiseModuStatus = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_DeNoiseModuStatus"}
        Me.chkAdj4816_11 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_11"}
        Me.gbAdj4816_OnLineAdj_2 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_OnLineAdj_2"}
        Me.chkAdj4816_OnLineAdj_43 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_43"}
        Me.chkAdj4816_OnLineAdj_42 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_42"}
        Me.chkAdj4816_OnLineAdj_41 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_41"}
        Me.chkAdj4816_OnLineAdj_40 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_40"}
        Me.cboAdj4816_OnLineAdj_46 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_46"}
        Me.Label495 = New System.Windows.Forms.Label() With {.Name = "Label495"}
        Me.cboAdj4816_OnLineAdj_47 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_47"}
        Me.cboAdj4816_OnLineAdj_44 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_44"}
        Me.Label496 = New System.Windows.Forms.Label() With {.Name = "Label496"}
        Me.cboAdj4816_OnLineAdj_45 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_45"}
        Me.cboAdj4816_OnLineAdj_42 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_42"}
        Me.Label497 = New System.Windows.Forms.Label() With {.Name = "Label497"}
        Me.cboAdj4816_OnLineAdj_43 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_43"}
        Me.cboAdj4816_OnLineAdj_40 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_40"}
        Me.Label498 = New System.Windows.Forms.Label() With {.Name = "Label498"}
        Me.cboAdj4816_OnLineAdj_41 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_41"}
        Me.gbAdj4816_OnLineAdj_1 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_OnLineAdj_1"}
        Me.chkAdj4816_OnLineAdj_23 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_23"}
        Me.chkAdj4816_OnLineAdj_22 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_22"}
        Me.chkAdj4816_OnLineAdj_21 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_21"}
        Me.chkAdj4816_OnLineAdj_20 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_20"}
        Me.cboAdj4816_OnLineAdj_26 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_26"}
        Me.Label491 = New System.Windows.Forms.Label() With {.Name = "Label491"}
        Me.cboAdj4816_OnLineAdj_27 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_27"}
        Me.cboAdj4816_OnLineAdj_24 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_24"}
        Me.Label492 = New System.Windows.Forms.Label() With {.Name = "Label492"}
        Me.cboAdj4816_OnLineAdj_25 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_25"}
        Me.cboAdj4816_OnLineAdj_22 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_22"}
        Me.Label493 = New System.Windows.Forms.Label() With {.Name = "Label493"}
        Me.cboAdj4816_OnLineAdj_23 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_23"}
        Me.cboAdj4816_OnLineAdj_20 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_20"}
        Me.Label494 = New System.Windows.Forms.Label() With {.Name = "Label494"}
        Me.cboAdj4816_OnLineAdj_21 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_21"}
        Me.gbAdj4816_OnLineAdj_0 = New System.Windows.Forms.GroupBox() With {.Name = "gbAdj4816_OnLineAdj_0"}
        Me.chkAdj4816_OnLineAdj_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_3"}
        Me.chkAdj4816_OnLineAdj_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_2"}
        Me.chkAdj4816_OnLineAdj_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_1"}
        Me.chkAdj4816_OnLineAdj_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4816_OnLineAdj_0"}
        Me.cboAdj4816_OnLineAdj_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_6"}
        Me.Label490 = New System.Windows.Forms.Label() With {.Name = "Label490"}
        Me.cboAdj4816_OnLineAdj_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_7"}
        Me.cboAdj4816_OnLineAdj_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_4"}
        Me.Label489 = New System.Windows.Forms.Label() With {.Name = "Label489"}
        Me.cboAdj4816_OnLineAdj_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_5"}
        Me.cboAdj4816_OnLineAdj_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_2"}
        Me.Label488 = New System.Windows.Forms.Label() With {.Name = "Label488"}
        Me.cboAdj4816_OnLineAdj_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_3"}
        Me.cboAdj4816_OnLineAdj_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_0"}
        Me.Label487 = New System.Windows.Forms.Label() With {.Name = "Label487"}
        Me.cboAdj4816_OnLineAdj_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_1"}
        Me.lblAdj4816_OnLineAdj_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_1"}
        Me.lblAdj4816_OnLineAdj_Middle = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_Middle"}
        Me.lblAdj4816_OnLineAdj_Right = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_Right"}
        Me.lblAdj4816_OnLineAdj_Left = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_Left"}
        Me.tmrAdj4816_OnLineAdj_0 = New System.Windows.Forms.Timer(Me.components) With {.Tag = "0"}
        Me.tmrAdj4816_OnLineAdj_1 = New System.Windows.Forms.Timer(Me.components) With {.Tag = "1"}
        Me.lblAdj4816_OnLineAdj_WheelDown = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_WheelDown"}
        Me.lblAdj4816_OnLineAdj_WheelUp = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_WheelUp"}
        Me.tmrAdj4816_OnLineAdj_2 = New System.Windows.Forms.Timer(Me.components) With {.Tag = "2"}
        Me.cboAdj4816_OnLineAdj_NowAdj = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_NowAdj"}
        Me.lblAdj4816_OnLineAdj_FreArr = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_FreArr"}
        Me.lblAdj4816_OnLineAdj_PowerHml = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_PowerHml"}
        Me.pbAdj4816_0 = New System.Windows.Forms.PictureBox() With {.Name = "pbAdj4816_0"}
        Me.lblAdj4816_OnLineAdj_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_2"}
        Me.lblAdj4816_OnLineAdj_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4816_OnLineAdj_3"}
        Me.Label500 = New System.Windows.Forms.Label() With {.Name = "Label500"}
        Me.cboAdj4816_OnLineAdj_MhzSet = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4816_OnLineAdj_MhzSet"}
        Me.tmrAdj4816_OnLineAdj_3 = New System.Windows.Forms.Timer(Me.components) With {.Tag = "3"}
        Me.btnAdj4816_OnLineAdj_Fre_255 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_255"}
        Me.btnAdj4816_OnLineAdj_Fre_240 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_240"}
        Me.btnAdj4816_OnLineAdj_Fre_220 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_220"}
        Me.btnAdj4816_OnLineAdj_Fre_200 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_200"}
        Me.btnAdj4816_OnLineAdj_Fre_180 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_180"}
        Me.btnAdj4816_OnLineAdj_Fre_160 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_160"}
        Me.btnAdj4816_OnLineAdj_Fre_140 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_140"}
        Me.btnAdj4816_OnLineAdj_Fre_120 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_120"}
        Me.btnAdj4816_OnLineAdj_Fre_100 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_100"}
        Me.btnAdj4816_OnLineAdj_Fre_80 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_80"}
        Me.btnAdj4816_OnLineAdj_Fre_60 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_60"}
        Me.btnAdj4816_OnLineAdj_Fre_40 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_40"}
        Me.btnAdj4816_OnLineAdj_Fre_20 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_20"}
        Me.btnAdj4816_OnLineAdj_Fre_0 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_OnLineAdj_Fre_0"}
        Me.chkAdj4819_MatKeySort = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_MatKeySort"}
        Me.chkAdj4819_HaveDeNoiseModu = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_HaveDeNoiseModu"}
        Me.Label486 = New System.Windows.Forms.Label() With {.Name = "Label486"}
        Me.cboAdj4819_ShowRange_1 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_1"}
        Me.cboAdj4819_ShowRange_0 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_0"}
        Me.Label501 = New System.Windows.Forms.Label() With {.Name = "Label501"}
        Me.cboAdj4819_ShowRange_3 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_3"}
        Me.cboAdj4819_ShowRange_2 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_2"}
        Me.Label502 = New System.Windows.Forms.Label() With {.Name = "Label502"}
        Me.cboAdj4819_ShowRange_5 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_5"}
        Me.cboAdj4819_ShowRange_4 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_4"}
        Me.Label503 = New System.Windows.Forms.Label() With {.Name = "Label503"}
        Me.cboAdj4819_ShowRange_7 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_7"}
        Me.cboAdj4819_ShowRange_6 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_6"}
        Me.lblAdj4819_PwrHigh_66 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_66"}
        Me.lblAdj4819_PwrHigh_65 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_65"}
        Me.lblAdj4819_PwrHigh_64 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_64"}
        Me.lblAdj4819_PwrHigh_63 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_63"}
        Me.lblAdj4819_PwrHigh_62 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_62"}
        Me.lblAdj4819_PwrHigh_61 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_61"}
        Me.lblAdj4819_PwrHigh_60 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_60"}
        Me.lblAdj4819_PwrHigh_59 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_59"}
        Me.lblAdj4819_PwrHigh_58 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_58"}
        Me.lblAdj4819_PwrHigh_57 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_57"}
        Me.lblAdj4819_PwrHigh_56 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_56"}
        Me.lblAdj4819_PwrHigh_55 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_55"}
        Me.lblAdj4819_PwrHigh_54 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_54"}
        Me.lblAdj4819_PwrHigh_53 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_53"}
        Me.lblAdj4819_PwrHigh_52 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_52"}
        Me.lblAdj4819_PwrHigh_51 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_51"}
        Me.lblAdj4819_PwrHigh_50 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_50"}
        Me.lblAdj4819_PwrHigh_49 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_49"}
        Me.lblAdj4819_PwrHigh_48 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_48"}
        Me.lblAdj4819_PwrHigh_47 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_47"}
        Me.lblAdj4819_PwrHigh_46 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_46"}
        Me.lblAdj4819_PwrHigh_45 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_45"}
        Me.lblAdj4819_PwrHigh_44 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_44"}
        Me.lblAdj4819_PwrHigh_43 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_43"}
        Me.lblAdj4819_PwrHigh_42 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_42"}
        Me.lblAdj4819_PwrHigh_41 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_41"}
        Me.lblAdj4819_PwrHigh_40 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_40"}
        Me.lblAdj4819_PwrHigh_39 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_39"}
        Me.lblAdj4819_PwrHigh_38 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_38"}
        Me.lblAdj4819_PwrHigh_37 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_37"}
        Me.lblAdj4819_PwrHigh_36 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_36"}
        Me.lblAdj4819_PwrHigh_35 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_35"}
        Me.lblAdj4819_PwrHigh_34 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_34"}
        Me.lblAdj4819_PwrHigh_33 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_33"}
        Me.lblAdj4819_PwrHigh_32 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_32"}
        Me.lblAdj4819_PwrHigh_31 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_31"}
        Me.lblAdj4819_PwrHigh_30 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_30"}
        Me.lblAdj4819_PwrHigh_29 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_29"}
        Me.lblAdj4819_PwrHigh_28 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_28"}
        Me.lblAdj4819_PwrHigh_27 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_27"}
        Me.lblAdj4819_PwrHigh_26 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_26"}
        Me.lblAdj4819_PwrHigh_25 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_25"}
        Me.lblAdj4819_PwrHigh_24 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_24"}
        Me.lblAdj4819_PwrHigh_23 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_23"}
        Me.lblAdj4819_PwrHigh_22 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_22"}
        Me.lblAdj4819_PwrHigh_21 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_21"}
        Me.lblAdj4819_PwrHigh_20 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_20"}
        Me.lblAdj4819_PwrHigh_19 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_19"}
        Me.lblAdj4819_PwrHigh_18 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_18"}
        Me.lblAdj4819_PwrHigh_17 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_17"}
        Me.lblAdj4819_PwrHigh_16 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_16"}
        Me.lblAdj4819_PwrHigh_15 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_15"}
        Me.lblAdj4819_PwrHigh_14 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_14"}
        Me.lblAdj4819_PwrHigh_13 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_13"}
        Me.lblAdj4819_PwrHigh_12 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_12"}
        Me.lblAdj4819_PwrHigh_11 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_11"}
        Me.lblAdj4819_PwrHigh_10 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_10"}
        Me.lblAdj4819_PwrHigh_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_0"}
        Me.lblAdj4819_PwrHigh_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_1"}
        Me.lblAdj4819_PwrHigh_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_2"}
        Me.lblAdj4819_PwrHigh_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_3"}
        Me.lblAdj4819_PwrHigh_4 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_4"}
        Me.lblAdj4819_PwrHigh_5 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_5"}
        Me.lblAdj4819_PwrHigh_6 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_6"}
        Me.lblAdj4819_PwrHigh_7 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_7"}
        Me.lblAdj4819_PwrHigh_8 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_8"}
        Me.lblAdj4819_PwrHigh_9 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrHigh_9"}
        Me.lblAdj4819_PwrMid_66 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_66"}
        Me.lblAdj4819_PwrMid_65 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_65"}
        Me.lblAdj4819_PwrMid_64 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_64"}
        Me.lblAdj4819_PwrMid_63 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_63"}
        Me.lblAdj4819_PwrMid_62 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_62"}
        Me.lblAdj4819_PwrMid_61 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_61"}
        Me.lblAdj4819_PwrMid_60 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_60"}
        Me.lblAdj4819_PwrMid_59 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_59"}
        Me.lblAdj4819_PwrMid_58 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_58"}
        Me.lblAdj4819_PwrMid_57 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_57"}
        Me.lblAdj4819_PwrMid_56 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_56"}
        Me.lblAdj4819_PwrMid_55 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_55"}
        Me.lblAdj4819_PwrMid_54 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_54"}
        Me.lblAdj4819_PwrMid_53 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_53"}
        Me.lblAdj4819_PwrMid_52 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_52"}
        Me.lblAdj4819_PwrMid_51 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_51"}
        Me.lblAdj4819_PwrMid_50 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_50"}
        Me.lblAdj4819_PwrMid_49 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_49"}
        Me.lblAdj4819_PwrMid_48 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_48"}
        Me.lblAdj4819_PwrMid_47 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_47"}
        Me.lblAdj4819_PwrMid_46 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_46"}
        Me.lblAdj4819_PwrMid_45 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_45"}
        Me.lblAdj4819_PwrMid_44 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_44"}
        Me.lblAdj4819_PwrMid_43 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_43"}
        Me.lblAdj4819_PwrMid_42 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_42"}
        Me.lblAdj4819_PwrMid_41 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_41"}
        Me.lblAdj4819_PwrMid_40 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_40"}
        Me.lblAdj4819_PwrMid_39 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_39"}
        Me.lblAdj4819_PwrMid_38 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_38"}
        Me.lblAdj4819_PwrMid_37 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_37"}
        Me.lblAdj4819_PwrMid_36 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_36"}
        Me.lblAdj4819_PwrMid_35 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_35"}
        Me.lblAdj4819_PwrMid_34 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_34"}
        Me.lblAdj4819_PwrMid_33 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_33"}
        Me.lblAdj4819_PwrMid_32 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_32"}
        Me.lblAdj4819_PwrMid_31 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_31"}
        Me.lblAdj4819_PwrMid_30 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_30"}
        Me.lblAdj4819_PwrMid_29 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_29"}
        Me.lblAdj4819_PwrMid_28 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_28"}
        Me.lblAdj4819_PwrMid_27 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_27"}
        Me.lblAdj4819_PwrMid_26 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_26"}
        Me.lblAdj4819_PwrMid_25 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_25"}
        Me.lblAdj4819_PwrMid_24 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_24"}
        Me.lblAdj4819_PwrMid_23 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_23"}
        Me.lblAdj4819_PwrMid_22 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_22"}
        Me.lblAdj4819_PwrMid_21 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_21"}
        Me.lblAdj4819_PwrMid_20 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_20"}
        Me.lblAdj4819_PwrMid_19 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_19"}
        Me.lblAdj4819_PwrMid_18 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_18"}
        Me.lblAdj4819_PwrMid_17 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_17"}
        Me.lblAdj4819_PwrMid_16 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_16"}
        Me.lblAdj4819_PwrMid_15 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_15"}
        Me.lblAdj4819_PwrMid_14 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_14"}
        Me.lblAdj4819_PwrMid_13 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_13"}
        Me.lblAdj4819_PwrMid_12 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_12"}
        Me.lblAdj4819_PwrMid_11 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_11"}
        Me.lblAdj4819_PwrMid_10 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_10"}
        Me.lblAdj4819_PwrMid_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_0"}
        Me.lblAdj4819_PwrMid_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_1"}
        Me.lblAdj4819_PwrMid_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_2"}
        Me.lblAdj4819_PwrMid_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_3"}
        Me.lblAdj4819_PwrMid_4 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_4"}
        Me.lblAdj4819_PwrMid_5 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_5"}
        Me.lblAdj4819_PwrMid_6 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_6"}
        Me.lblAdj4819_PwrMid_7 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_7"}
        Me.lblAdj4819_PwrMid_8 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_8"}
        Me.lblAdj4819_PwrMid_9 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrMid_9"}
        Me.lblAdj4819_PwrLow_66 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_66"}
        Me.lblAdj4819_PwrLow_65 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_65"}
        Me.lblAdj4819_PwrLow_64 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_64"}
        Me.lblAdj4819_PwrLow_63 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_63"}
        Me.lblAdj4819_PwrLow_62 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_62"}
        Me.lblAdj4819_PwrLow_61 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_61"}
        Me.lblAdj4819_PwrLow_60 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_60"}
        Me.lblAdj4819_PwrLow_59 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_59"}
        Me.lblAdj4819_PwrLow_58 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_58"}
        Me.lblAdj4819_PwrLow_57 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_57"}
        Me.lblAdj4819_PwrLow_56 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_56"}
        Me.lblAdj4819_PwrLow_55 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_55"}
        Me.lblAdj4819_PwrLow_54 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_54"}
        Me.lblAdj4819_PwrLow_53 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_53"}
        Me.lblAdj4819_PwrLow_52 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_52"}
        Me.lblAdj4819_PwrLow_51 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_51"}
        Me.lblAdj4819_PwrLow_50 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_50"}
        Me.lblAdj4819_PwrLow_49 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_49"}
        Me.lblAdj4819_PwrLow_48 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_48"}
        Me.lblAdj4819_PwrLow_47 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_47"}
        Me.lblAdj4819_PwrLow_46 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_46"}
        Me.lblAdj4819_PwrLow_45 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_45"}
        Me.lblAdj4819_PwrLow_44 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_44"}
        Me.lblAdj4819_PwrLow_43 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_43"}
        Me.lblAdj4819_PwrLow_42 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_42"}
        Me.lblAdj4819_PwrLow_41 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_41"}
        Me.lblAdj4819_PwrLow_40 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_40"}
        Me.lblAdj4819_PwrLow_39 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_39"}
        Me.lblAdj4819_PwrLow_38 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_38"}
        Me.lblAdj4819_PwrLow_37 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_37"}
        Me.lblAdj4819_PwrLow_36 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_36"}
        Me.lblAdj4819_PwrLow_35 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_35"}
        Me.lblAdj4819_PwrLow_34 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_34"}
        Me.lblAdj4819_PwrLow_33 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_33"}
        Me.lblAdj4819_PwrLow_32 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_32"}
        Me.lblAdj4819_PwrLow_31 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_31"}
        Me.lblAdj4819_PwrLow_30 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_30"}
        Me.lblAdj4819_PwrLow_29 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_29"}
        Me.lblAdj4819_PwrLow_28 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_28"}
        Me.lblAdj4819_PwrLow_27 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_27"}
        Me.lblAdj4819_PwrLow_26 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_26"}
        Me.lblAdj4819_PwrLow_25 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_25"}
        Me.lblAdj4819_PwrLow_24 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_24"}
        Me.lblAdj4819_PwrLow_23 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_23"}
        Me.lblAdj4819_PwrLow_22 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_22"}
        Me.lblAdj4819_PwrLow_21 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_21"}
        Me.lblAdj4819_PwrLow_20 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_20"}
        Me.lblAdj4819_PwrLow_19 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_19"}
        Me.lblAdj4819_PwrLow_18 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_18"}
        Me.lblAdj4819_PwrLow_17 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_17"}
        Me.lblAdj4819_PwrLow_16 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_16"}
        Me.lblAdj4819_PwrLow_15 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_15"}
        Me.lblAdj4819_PwrLow_14 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_14"}
        Me.lblAdj4819_PwrLow_13 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_13"}
        Me.lblAdj4819_PwrLow_12 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_12"}
        Me.lblAdj4819_PwrLow_11 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_11"}
        Me.lblAdj4819_PwrLow_10 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_10"}
        Me.lblAdj4819_PwrLow_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_0"}
        Me.lblAdj4819_PwrLow_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_1"}
        Me.lblAdj4819_PwrLow_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_2"}
        Me.lblAdj4819_PwrLow_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_3"}
        Me.lblAdj4819_PwrLow_4 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_4"}
        Me.lblAdj4819_PwrLow_5 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_5"}
        Me.lblAdj4819_PwrLow_6 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_6"}
        Me.lblAdj4819_PwrLow_7 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_7"}
        Me.lblAdj4819_PwrLow_8 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_8"}
        Me.lblAdj4819_PwrLow_9 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_PwrLow_9"}
        Me.lblAdj4819_Sql_0 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_0"}
        Me.lblAdj4819_Sql_1 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_1"}
        Me.lblAdj4819_Sql_2 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_2"}
        Me.lblAdj4819_Sql_3 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_3"}
        Me.lblAdj4819_Sql_4 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_4"}
        Me.lblAdj4819_Sql_5 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_5"}
        Me.lblAdj4819_Sql_6 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_6"}
        Me.lblAdj4819_Sql_7 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_7"}
        Me.lblAdj4819_Sql_8 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_8"}
        Me.lblAdj4819_Sql_9 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_9"}
        Me.lblAdj4819_Sql_19 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_19"}
        Me.lblAdj4819_Sql_18 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_18"}
        Me.lblAdj4819_Sql_17 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_17"}
        Me.lblAdj4819_Sql_16 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_16"}
        Me.lblAdj4819_Sql_15 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_15"}
        Me.lblAdj4819_Sql_14 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_14"}
        Me.lblAdj4819_Sql_13 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_13"}
        Me.lblAdj4819_Sql_12 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_12"}
        Me.lblAdj4819_Sql_11 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_11"}
        Me.lblAdj4819_Sql_10 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_10"}
        Me.lblAdj4819_Sql_29 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_29"}
        Me.lblAdj4819_Sql_28 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_28"}
        Me.lblAdj4819_Sql_27 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_27"}
        Me.lblAdj4819_Sql_26 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_26"}
        Me.lblAdj4819_Sql_25 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_25"}
        Me.lblAdj4819_Sql_24 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_24"}
        Me.lblAdj4819_Sql_23 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_23"}
        Me.lblAdj4819_Sql_22 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_22"}
        Me.lblAdj4819_Sql_21 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_21"}
        Me.lblAdj4819_Sql_20 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_20"}
        Me.lblAdj4819_Sql_39 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_39"}
        Me.lblAdj4819_Sql_38 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_38"}
        Me.lblAdj4819_Sql_37 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_37"}
        Me.lblAdj4819_Sql_36 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_36"}
        Me.lblAdj4819_Sql_35 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_35"}
        Me.lblAdj4819_Sql_34 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_34"}
        Me.lblAdj4819_Sql_33 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_33"}
        Me.lblAdj4819_Sql_32 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_32"}
        Me.lblAdj4819_Sql_31 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_31"}
        Me.lblAdj4819_Sql_30 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_30"}
        Me.lblAdj4819_Sql_49 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_49"}
        Me.lblAdj4819_Sql_48 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_48"}
        Me.lblAdj4819_Sql_47 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_47"}
        Me.lblAdj4819_Sql_46 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_46"}
        Me.lblAdj4819_Sql_45 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_45"}
        Me.lblAdj4819_Sql_44 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_44"}
        Me.lblAdj4819_Sql_43 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_43"}
        Me.lblAdj4819_Sql_42 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_42"}
        Me.lblAdj4819_Sql_41 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_41"}
        Me.lblAdj4819_Sql_40 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_40"}
        Me.lblAdj4819_Sql_59 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_59"}
        Me.lblAdj4819_Sql_58 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_58"}
        Me.lblAdj4819_Sql_57 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_57"}
        Me.lblAdj4819_Sql_56 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_56"}
        Me.lblAdj4819_Sql_55 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_55"}
        Me.lblAdj4819_Sql_54 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_54"}
        Me.lblAdj4819_Sql_53 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_53"}
        Me.lblAdj4819_Sql_52 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_52"}
        Me.lblAdj4819_Sql_51 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_51"}
        Me.lblAdj4819_Sql_50 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_50"}
        Me.lblAdj4819_Sql_66 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_66"}
        Me.lblAdj4819_Sql_65 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_65"}
        Me.lblAdj4819_Sql_64 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_64"}
        Me.lblAdj4819_Sql_63 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_63"}
        Me.lblAdj4819_Sql_62 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_62"}
        Me.lblAdj4819_Sql_61 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_61"}
        Me.lblAdj4819_Sql_60 = New System.Windows.Forms.Label() With {.Name = "lblAdj4819_Sql_60"}
        Me.Label128 = New System.Windows.Forms.Label() With {.Name = "Label128"}
        Me.cboAdj4819_ShowRange_11 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_11"}
        Me.cboAdj4819_ShowRange_10 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_10"}
        Me.Label129 = New System.Windows.Forms.Label() With {.Name = "Label129"}
        Me.cboAdj4819_ShowRange_13 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_13"}
        Me.cboAdj4819_ShowRange_12 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_12"}
        Me.Label167 = New System.Windows.Forms.Label() With {.Name = "Label167"}
        Me.cboAdj4819_ShowRange_15 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_15"}
        Me.cboAdj4819_ShowRange_14 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_14"}
        Me.Label168 = New System.Windows.Forms.Label() With {.Name = "Label168"}
        Me.cboAdj4819_ShowRange_17 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_17"}
        Me.cboAdj4819_ShowRange_16 = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_ShowRange_16"}
        Me.chkAdj4819_DetFreAutoNext = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_DetFreAutoNext"}
        Me.chkAdj4819_SavePfKeySwiCh = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_SavePfKeySwiCh"}
        Me.chkAdj4819_SwiAnZone_1_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_SwiAnZone_1_2"}
        Me.chkAdj4819_PttAlwaysTx = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_PttAlwaysTx"}
        Me.chkAdj4819_ForbidVhfTx = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_ForbidVhfTx"}
        Me.chkAdj4819_ForbidUhfTx = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_ForbidUhfTx"}
        Me.chkAdj4819_Cfg3_Bit_0 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_0"}
        Me.chkAdj4819_Cfg3_Bit_1 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_1"}
        Me.chkAdj4819_Cfg3_Bit_2 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_2"}
        Me.chkAdj4819_Cfg3_Bit_3 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_3"}
        Me.chkAdj4819_Cfg3_Bit_4 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_4"}
        Me.chkAdj4819_Cfg3_Bit_5 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_5"}
        Me.chkAdj4819_Cfg3_Bit_6 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_6"}
        Me.chkAdj4819_Cfg3_Bit_7 = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_Cfg3_Bit_7"}
        Me.btnAdj4816_22 = New System.Windows.Forms.Button() With {.Name = "btnAdj4816_22"}
        Me.GroupBox11 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox11"}
        Me.btnAdj4819_RxSense_DefSet = New System.Windows.Forms.Button() With {.Name = "btnAdj4819_RxSense_DefSet"}
        Me.cboAdj4819_RxSense_LnaGain = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxSense_LnaGain"}
        Me.cboAdj4819_RxSense_MixGain = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxSense_MixGain"}
        Me.cboAdj4819_RxSense_PgaGain = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_RxSense_PgaGain"}
        Me.Label177 = New System.Windows.Forms.Label() With {.Name = "Label177"}
        Me.chkAdj4819_RxSense_UseThisSet = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_RxSense_UseThisSet"}
        Me.cboAdj4819_InPwrOut_High = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_InPwrOut_High"}
        Me.cboAdj4819_InPwrOut_Middle = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_InPwrOut_Middle"}
        Me.cboAdj4819_InPwrOut_Low = New System.Windows.Forms.ComboBox() With {.Name = "cboAdj4819_InPwrOut_Low"}
        Me.chkAdj4819_InPwrOut_UseThisSet = New System.Windows.Forms.CheckBox() With {.Name = "chkAdj4819_InPwrOut_UseThisSet"}
        Me.Label173 = New System.Windows.Forms.Label() With {.Name = "Label173"}
        Me.Label174 = New System.Windows.Forms.Label() With {.Name = "Label174"}
        Me.SuspendLayout()
        Me.tcAdj4816_3.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tpAdjPara_0, Me.tpSql_1})
        Me.tcAdj4816_3.Tag = "3"
        Me.tpAdjPara_0.Text = "tpAdjPara_0"
        Me.tpAdjPara_0.AutoScroll = True
        Me.tpSql_1.Text = "tpSql_1"
        Me.tpSql_1.AutoScroll = True
        Me.tcAdj4816_0.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage, Me.TabPage1, Me.TabPage2, Me.TabPage3})
        Me.tcAdj4816_0.Tag = "0"
        Me.TabPage.Text = "TabPage"
        Me.TabPage.AutoScroll = True
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.AutoScroll = True
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.AutoScroll = True
        Me.tcAdj4816_1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage4, Me.TabPage5, Me.TabPage6})
        Me.tcAdj4816_1.Tag = "1"
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.AutoScroll = True
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.AutoScroll = True
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.tcAdj4816_2.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage8, Me.TabPage9, Me.TabPage10})
        Me.tcAdj4816_2.Tag = "2"
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.AutoScroll = True
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.AutoScroll = True
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.AutoScroll = True
        Me.tcAdj4816_4.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tpPwr_0, Me.tpRelatedPara_1, Me.tpRxTune_2, Me.tpDevVolume_3, Me.tpKey_4, Me.tpSqlLevel_5, Me.tpOthers_6})
        Me.tcAdj4816_4.Tag = "4"
        Me.tpPwr_0.Text = "tpPwr_0"
        Me.tpPwr_0.AutoScroll = True
        Me.tpRelatedPara_1.Text = "tpRelatedPara_1"
        Me.tpRelatedPara_1.AutoScroll = True
        Me.tpRxTune_2.Text = "tpRxTune_2"
        Me.tpRxTune_2.AutoScroll = True
        Me.tpDevVolume_3.Text = "tpDevVolume_3"
        Me.tpDevVolume_3.AutoScroll = True
        Me.tpKey_4.Text = "tpKey_4"
        Me.tpKey_4.AutoScroll = True
        Me.tpSqlLevel_5.Text = "tpSqlLevel_5"
        Me.tpSqlLevel_5.AutoScroll = True
        Me.tpOthers_6.Text = "tpOthers_6"
        Me.tpOthers_6.AutoScroll = True
        Me.tcAdj4816_5.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tbHiPwr_0, Me.tbMiPwr_1, Me.tbLoPwr_2})
        Me.tcAdj4816_5.Tag = "5"
        Me.tbHiPwr_0.Text = "tbHiPwr_0"
        Me.tbHiPwr_0.AutoScroll = True
        Me.tbMiPwr_1.Text = "tbMiPwr_1"
        Me.tbMiPwr_1.AutoScroll = True
        Me.tbLoPwr_2.Text = "tbLoPwr_2"
        Me.tbLoPwr_2.AutoScroll = True
        iTop = AdjLayOutGrid(Me, New System.Windows.Forms.Control() {Me.chkAdj4816_0, Me.btnAdj4816_0, Me.btnAdj4816_1, Me.chkAdj4816_1, Me.lblAdj4816_0, Me.btnAdj4816_2, Me.btnAdj4816_3, Me.btnAdj4816_4, Me.btnAdj4816_6, Me.btnAdj4816_5, Me.btnAdj4816_8, Me.btnAdj4816_7, Me.lblAdj4816_1, Me.btnAdj4816_9, Me.cboAdj4816_AnChip, Me.chkAdj4816_2, Me.chkAdj4816_6, Me.chkAdj4816_5, Me.chkAdj4816_4, Me.chkAdj4816_3, Me.btnAdj4816_10, Me.chkAdj4816_8, Me.chkAdj4816_7, Me.chkAdj4816_9, Me.btnAdj4816_11, Me.btnAdj4816_13, Me.btnAdj4816_12, Me.btnAdj4816_14, Me.btnAdj4816_15, Me.btnAdj4816_16, Me.btnAdj4816_17, Me.btnAdj4816_18, Me.btnAdj4816_19, Me.btnAdj4816_20, Me.chkCompanyIdAllowModify, Me.txtAdj4819_CompanyId, Me.chkAdj4816_10, Me.btnAdj4816_21, Me.txtAdj4819_SoftId, Me.chkAdj4816_11, Me.pbAdj4816_0, Me.btnAdj4816_22})
        Me.tcAdj4816_3.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_3.Size = New System.Drawing.Size(1240, 720)
        Me.Controls.Add(Me.tcAdj4816_3)
        iTop = AdjLayOutGrid(Me.tpAdjPara_0, New System.Windows.Forms.Control() {})
        Me.tcAdj4816_0.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_0.Size = New System.Drawing.Size(1240, 720)
        Me.tpAdjPara_0.Controls.Add(Me.tcAdj4816_0)
        iTop = AdjLayOutGrid(Me.tpSql_1, New System.Windows.Forms.Control() {})
        Me.tcAdj4816_4.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_4.Size = New System.Drawing.Size(1240, 720)
        Me.tpSql_1.Controls.Add(Me.tcAdj4816_4)
        iTop = AdjLayOutGrid(Me.TabPage, New System.Windows.Forms.Control() {})
        Me.tcAdj4816_1.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_1.Size = New System.Drawing.Size(1240, 720)
        Me.TabPage.Controls.Add(Me.tcAdj4816_1)
        iTop = AdjLayOutGrid(Me.TabPage1, New System.Windows.Forms.Control() {})
        Me.tcAdj4816_2.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_2.Size = New System.Drawing.Size(1240, 720)
        Me.TabPage1.Controls.Add(Me.tcAdj4816_2)
        iTop = AdjLayOutGrid(Me.TabPage2, New System.Windows.Forms.Control() {Me.Label47, Me.Label48, Me.Label49, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.Label54, Me.Label55, Me.Label56, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.Label44, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.GroupBox7, Me.gbAdj4816_0, Me.ComboBox2, Me.GroupBox4, Me.GroupBox5, Me.GroupBox6, Me.Label120, Me.Label121, Me.Label122, Me.Label123, Me.chkAdj4816_2AD0, Me.cboAdj4816_2Acc, Me.gbAdj4816_1, Me.ComboBox102, Me.GroupBox2, Me.gbAdj4816_2, Me.cboAdj4816_0D5, Me.cboAdj4816_0D4, Me.gbAdj4816_3, Me.Label33, Me.Label34, Me.Label45, Me.Label46, Me.cboAdj4816_0DE, Me.cboAdj4816_0DD, Me.cboAdj4816_0DC, Me.cboAdj4816_0DB, Me.cboAdj4816_0DA, Me.Label57, Me.gbAdj4816_4, Me.cboAdj4816_0D7, Me.cboAdj4816_0E0, Me.cboAdj4816_0DF, Me.cboAdj4816_0E4, Me.cboAdj4816_0E3, Me.cboAdj4816_0E2, Me.cboAdj4816_0E1, Me.cboAdj4816_0E8_L, Me.cboAdj4816_0E7_L, Me.cboAdj4816_0E6_L, Me.cboAdj4816_0E5_L, Me.cboAdj4816_0E8_H, Me.cboAdj4816_0E7_H, Me.cboAdj4816_0E6_H, Me.cboAdj4816_0E5_H, Me.cboAdj4816_AllSet_9AF2, Me.lblHighPwrSetValue, Me.cboAdj4816_AllSet_9AF1, Me.lblHighPwrEndFre, Me.cboAdj4816_AllSet_9AF0, Me.lblHighPwrStartFre, Me.cboAdj4816_AllSet_9AF5, Me.lblMidPwrSetValue, Me.cboAdj4816_AllSet_9AF4, Me.lblMidPwrEndFre, Me.cboAdj4816_AllSet_9AF3, Me.lblMidPwrStartFre, Me.cboAdj4816_AllSet_9AF8, Me.lblLowPwrSetValue, Me.cboAdj4816_AllSet_9AF7, Me.lblLowPwrEndFre, Me.cboAdj4816_AllSet_9AF6, Me.lblLowPwrStartFre, Me.cboAdj4816_AllSet_9AFC, Me.lblWideNoise, Me.cboAdj4816_AllSet_9AFB, Me.lblWideSig, Me.cboAdj4816_AllSet_9AFA, Me.lblWideEndFre, Me.cboAdj4816_AllSet_9AF9, Me.lblWideStartFre, Me.cboAdj4816_AllSet_9B00, Me.lblNarrowNoise, Me.cboAdj4816_AllSet_9AFF, Me.lblNarrowSig, Me.cboAdj4816_AllSet_9AFE, Me.lblNarrowEndFre, Me.cboAdj4816_AllSet_9AFD, Me.lblNarrowStartFre, Me.GroupBox8, Me.Label353, Me.cboWlFreqSel, Me.Label540, Me.cboCompanyIdSel, Me.chkAdj4816_TxCloseLamp, Me.Label541, Me.chkAdj4816_AfPwrRevCtl, Me.GroupBox3, Me.ComboBox36, Me.ComboBox37, Me.gbAdj4816_13, Me.gbAdj4816_12, Me.gbAdj4816_11, Me.gbAdj4816_10, Me.gbAdj4816_14, Me.ComboBox28, Me.gbAdj4816_16, Me.GroupBox1, Me.Label94, Me.ComboBox55, Me.ComboBox56, Me.Label338, Me.Label339, Me.Label340, Me.Label341, Me.Label342, Me.Label343, Me.Label344, Me.Label345, Me.Label346, Me.Label347, Me.Label348, Me.Label349, Me.Label350, Me.Label351, Me.Label352, Me.Label359, Me.Label360, Me.Label361, Me.Label362, Me.Label363, Me.Label364, Me.Label446, Me.Label447, Me.Label448, Me.Label449, Me.Label450, Me.Label451, Me.Label452, Me.Label453, Me.Label454, Me.lblSpiStatus_2, Me.lblSpiStatus_1, Me.lblSpiStatus_0, Me.Label458, Me.Label457, Me.Label456, Me.Label459, Me.Label471, Me.GroupBox9, Me.GroupBox10, Me.cboAdj4816_DeNoiseModuStatus, Me.lblAdj4816_DeNoiseModuStatus, Me.GroupBox11})
        ' The font sorts FontManager picks from, in GroupBox9 so that they exclude only each other, below the page's grid.
        Me.GroupBox9.Location = New System.Drawing.Point(8, iTop)
        Me.GroupBox9.Size = New System.Drawing.Size(8 + 6 * 170, 8 + AdjLayOutGrid(Me.GroupBox9, New System.Windows.Forms.Control() {Me.radSs_ChsFont_16, Me.radSs_ChtFont_16, Me.radSs_ChsFont_14, Me.radSs_ChtFont_14, Me.radSs_ChsFont_24, Me.radSs_ChtFont_24}))
        iTop = AdjLayOutGrid(Me.TabPage3, New System.Windows.Forms.Control() {Me.lblAdj4816_OnLineAdj_0, Me.gbAdj4816_OnLineAdj_2, Me.chkAdj4816_OnLineAdj_43, Me.chkAdj4816_OnLineAdj_42, Me.chkAdj4816_OnLineAdj_41, Me.chkAdj4816_OnLineAdj_40, Me.cboAdj4816_OnLineAdj_46, Me.Label495, Me.cboAdj4816_OnLineAdj_47, Me.cboAdj4816_OnLineAdj_44, Me.Label496, Me.cboAdj4816_OnLineAdj_45, Me.cboAdj4816_OnLineAdj_42, Me.Label497, Me.cboAdj4816_OnLineAdj_43, Me.cboAdj4816_OnLineAdj_40, Me.Label498, Me.cboAdj4816_OnLineAdj_41, Me.gbAdj4816_OnLineAdj_1, Me.chkAdj4816_OnLineAdj_23, Me.chkAdj4816_OnLineAdj_22, Me.chkAdj4816_OnLineAdj_21, Me.chkAdj4816_OnLineAdj_20, Me.cboAdj4816_OnLineAdj_26, Me.Label491, Me.cboAdj4816_OnLineAdj_27, Me.cboAdj4816_OnLineAdj_24, Me.Label492, Me.cboAdj4816_OnLineAdj_25, Me.cboAdj4816_OnLineAdj_22, Me.Label493, Me.cboAdj4816_OnLineAdj_23, Me.cboAdj4816_OnLineAdj_20, Me.Label494, Me.cboAdj4816_OnLineAdj_21, Me.gbAdj4816_OnLineAdj_0, Me.chkAdj4816_OnLineAdj_3, Me.chkAdj4816_OnLineAdj_2, Me.chkAdj4816_OnLineAdj_1, Me.chkAdj4816_OnLineAdj_0, Me.cboAdj4816_OnLineAdj_6, Me.Label490, Me.cboAdj4816_OnLineAdj_7, Me.cboAdj4816_OnLineAdj_4, Me.Label489, Me.cboAdj4816_OnLineAdj_5, Me.cboAdj4816_OnLineAdj_2, Me.Label488, Me.cboAdj4816_OnLineAdj_3, Me.cboAdj4816_OnLineAdj_0, Me.Label487, Me.cboAdj4816_OnLineAdj_1, Me.lblAdj4816_OnLineAdj_1, Me.lblAdj4816_OnLineAdj_Middle, Me.lblAdj4816_OnLineAdj_Right, Me.lblAdj4816_OnLineAdj_Left, Me.lblAdj4816_OnLineAdj_WheelDown, Me.lblAdj4816_OnLineAdj_WheelUp, Me.cboAdj4816_OnLineAdj_NowAdj, Me.lblAdj4816_OnLineAdj_FreArr, Me.lblAdj4816_OnLineAdj_PowerHml, Me.lblAdj4816_OnLineAdj_2, Me.lblAdj4816_OnLineAdj_3, Me.Label500, Me.cboAdj4816_OnLineAdj_MhzSet, Me.btnAdj4816_OnLineAdj_Fre_255, Me.btnAdj4816_OnLineAdj_Fre_240, Me.btnAdj4816_OnLineAdj_Fre_220, Me.btnAdj4816_OnLineAdj_Fre_200, Me.btnAdj4816_OnLineAdj_Fre_180, Me.btnAdj4816_OnLineAdj_Fre_160, Me.btnAdj4816_OnLineAdj_Fre_140, Me.btnAdj4816_OnLineAdj_Fre_120, Me.btnAdj4816_OnLineAdj_Fre_100, Me.btnAdj4816_OnLineAdj_Fre_80, Me.btnAdj4816_OnLineAdj_Fre_60, Me.btnAdj4816_OnLineAdj_Fre_40, Me.btnAdj4816_OnLineAdj_Fre_20, Me.btnAdj4816_OnLineAdj_Fre_0})
        iTop = AdjLayOutGrid(Me.TabPage4, New System.Windows.Forms.Control() {Me.cboAdj4816_2A32, Me.cboAdj4816_2A31, Me.cboAdj4816_2A30, Me.cboAdj4816_2A2F, Me.cboAdj4816_2A2E, Me.cboAdj4816_2A2D, Me.cboAdj4816_2A2C, Me.cboAdj4816_2A2B, Me.cboAdj4816_2A2A, Me.cboAdj4816_2A29, Me.lblAdjMode_104, Me.cboAdj4816_2A28, Me.cboAdj4816_2A27, Me.cboAdj4816_2A26, Me.cboAdj4816_2A25, Me.cboAdj4816_2A24, Me.cboAdj4816_2A23, Me.cboAdj4816_2A22, Me.cboAdj4816_2A21, Me.cboAdj4816_2A20, Me.cboAdj4816_2A1F, Me.lblAdjMode_103, Me.cboAdj4816_2A1E, Me.cboAdj4816_2A1D, Me.cboAdj4816_2A1C, Me.cboAdj4816_2A1B, Me.cboAdj4816_2A1A, Me.cboAdj4816_2A19, Me.cboAdj4816_2A18, Me.cboAdj4816_2A17, Me.cboAdj4816_2A16, Me.cboAdj4816_2A15, Me.lblAdjMode_102, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.cboAdj4816_2A40, Me.cboAdj4816_2A3F, Me.cboAdj4816_2A14, Me.cboAdj4816_2A13, Me.cboAdj4816_2A12, Me.cboAdj4816_2A11, Me.cboAdj4816_2A10, Me.cboAdj4816_2A0F, Me.cboAdj4816_2A0E, Me.cboAdj4816_2A0D, Me.cboAdj4816_2A0C, Me.cboAdj4816_2A3E, Me.Label20, Me.cboAdj4816_2A0B, Me.lblAdjMode_101, Me.Label10, Me.Label9, Me.Label7, Me.Label6, Me.Label5, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.cboAdj4816_2A3D, Me.cboAdj4816_2A3C, Me.cboAdj4816_2A3B, Me.cboAdj4816_2A3A, Me.cboAdj4816_2A39, Me.cboAdj4816_2A38, Me.cboAdj4816_2A37, Me.cboAdj4816_2A36, Me.cboAdj4816_2A35, Me.cboAdj4816_2A0A, Me.cboAdj4816_2A09, Me.cboAdj4816_2A08, Me.cboAdj4816_2A07, Me.cboAdj4816_2A06, Me.cboAdj4816_2A05, Me.cboAdj4816_2A04, Me.cboAdj4816_2A03, Me.cboAdj4816_2A02, Me.cboAdj4816_2A34, Me.Label8, Me.cboAdj4816_2A01, Me.lblAdjMode_100, Me.Label59, Me.Label60, Me.Label61, Me.Label62, Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, Me.Label71, Me.Label72, Me.Label73, Me.Label74, Me.Label75, Me.Label76, Me.Label77, Me.Label78, Me.Label79, Me.Label80, Me.Label81, Me.Label82, Me.Label83, Me.Label84, Me.Label85, Me.Label86, Me.Label87, Me.Label88, Me.cboAdj4816_2A33})
        iTop = AdjLayOutGrid(Me.TabPage5, New System.Windows.Forms.Control() {Me.cboAdj4816_2A65, Me.cboAdj4816_2A64, Me.cboAdj4816_2A63, Me.cboAdj4816_2A62, Me.cboAdj4816_2A61, Me.cboAdj4816_2A60, Me.cboAdj4816_2A5F, Me.cboAdj4816_2A5E, Me.cboAdj4816_2A5D, Me.cboAdj4816_2A5C, Me.cboAdj4816_2A5B, Me.cboAdj4816_2A5A, Me.cboAdj4816_2A80, Me.cboAdj4816_2A59, Me.cboAdj4816_2A58, Me.cboAdj4816_2A57, Me.cboAdj4816_2A56, Me.cboAdj4816_2A55, Me.cboAdj4816_2A54, Me.cboAdj4816_2A53, Me.cboAdj4816_2A52, Me.cboAdj4816_2A51, Me.cboAdj4816_2A50, Me.cboAdj4816_2A4F, Me.cboAdj4816_2A4E, Me.cboAdj4816_2A4D, Me.cboAdj4816_2A4C, Me.cboAdj4816_2A4B, Me.cboAdj4816_2A4A, Me.cboAdj4816_2A49, Me.cboAdj4816_2A48, Me.cboAdj4816_2A47, Me.cboAdj4816_2A46, Me.cboAdj4816_2A45, Me.cboAdj4816_2A44, Me.cboAdj4816_2A43, Me.cboAdj4816_2A42, Me.cboAdj4816_2A41, Me.cboAdj4816_2A7F, Me.cboAdj4816_2A7E, Me.cboAdj4816_2A7D, Me.cboAdj4816_2A7C, Me.cboAdj4816_2A7B, Me.cboAdj4816_2A7A, Me.cboAdj4816_2A79, Me.cboAdj4816_2A78, Me.cboAdj4816_2A77, Me.cboAdj4816_2A76, Me.cboAdj4816_2A75, Me.cboAdj4816_2A74, Me.cboAdj4816_2A73, Me.cboAdj4816_2A72, Me.cboAdj4816_2A71, Me.Label104, Me.cboAdj4816_2A70, Me.cboAdj4816_2A6F, Me.cboAdj4816_2A6E, Me.cboAdj4816_2A6D, Me.cboAdj4816_2A6C, Me.cboAdj4816_2A6B, Me.cboAdj4816_2A6A, Me.cboAdj4816_2A69, Me.cboAdj4816_2A68, Me.cboAdj4816_2A67, Me.Label116, Me.lblAdjMode_106, Me.lblAdjMode_105, Me.Label207, Me.lblAdjMode_107, Me.Label219, Me.lblAdjMode_108, Me.Label231, Me.lblAdjMode_109, Me.Label243, Me.cboAdj4816_2A66})
        iTop = AdjLayOutGrid(Me.TabPage6, New System.Windows.Forms.Control() {Me.lblAdjMode_114, Me.cboAdj4816_2A90, Me.cboAdj4816_2A8F, Me.cboAdj4816_2A8E, Me.cboAdj4816_2A8D, Me.cboAdj4816_2A8C, Me.cboAdj4816_2A8B, Me.cboAdj4816_2A8A, Me.cboAdj4816_2A89, Me.cboAdj4816_2A88, Me.cboAdj4816_2A87, Me.cboAdj4816_2A86, Me.cboAdj4816_2AC0, Me.cboAdj4816_2ABF, Me.cboAdj4816_2ABE, Me.cboAdj4816_2ABD, Me.cboAdj4816_2ABC, Me.cboAdj4816_2ABB, Me.cboAdj4816_2ABA, Me.cboAdj4816_2AB9, Me.cboAdj4816_2A85, Me.cboAdj4816_2AB8, Me.cboAdj4816_2A84, Me.cboAdj4816_2A83, Me.cboAdj4816_2A82, Me.cboAdj4816_2A81, Me.lblAdjMode_113, Me.lblAdjMode_112, Me.lblAdjMode_111, Me.lblAdjMode_110, Me.cboAdj4816_2A98, Me.cboAdj4816_2A97, Me.cboAdj4816_2A96, Me.cboAdj4816_2A95, Me.cboAdj4816_2A94, Me.cboAdj4816_2A93, Me.cboAdj4816_2A92, Me.cboAdj4816_2A91, Me.cboAdj4816_2AB7, Me.cboAdj4816_2AB6, Me.cboAdj4816_2AB5, Me.cboAdj4816_2AB4, Me.cboAdj4816_2AB3, Me.cboAdj4816_2AB2, Me.cboAdj4816_2AB1, Me.cboAdj4816_2AB0, Me.cboAdj4816_2AAF, Me.cboAdj4816_2AAE, Me.cboAdj4816_2AAD, Me.cboAdj4816_2AAC, Me.cboAdj4816_2AAB, Me.cboAdj4816_2AAA, Me.cboAdj4816_2AA9, Me.cboAdj4816_2AA8, Me.cboAdj4816_2AA7, Me.cboAdj4816_2AA6, Me.cboAdj4816_2AA5, Me.cboAdj4816_2AA4, Me.cboAdj4816_2AA3, Me.cboAdj4816_2AA2, Me.cboAdj4816_2AA1, Me.cboAdj4816_2AA0, Me.cboAdj4816_2A9F, Me.cboAdj4816_2A9E, Me.cboAdj4816_2A9D, Me.cboAdj4816_2A9C, Me.cboAdj4816_2A9B, Me.cboAdj4816_2A9A, Me.cboAdj4816_2A99})
        iTop = AdjLayOutGrid(Me.TabPage8, New System.Windows.Forms.Control() {Me.cboAdj4816_2ACB, Me.cboAdj4816_2ACA, Me.cboAdj4816_2AC9, Me.cboAdj4816_2AC8, Me.cboAdj4816_2AC7, Me.cboAdj4816_2AC6, Me.cboAdj4816_2AC5, Me.cboAdj4816_2AC4, Me.cboAdj4816_2AC3, Me.lblAdjMode_209, Me.cboAdj4816_2AC2, Me.lblAdjMode_208, Me.cboAdj4816_2AC1, Me.lblAdjMode_207, Me.lblAdjMode_206, Me.lblAdjMode_205, Me.lblAdjMode_204, Me.Label95, Me.Label96, Me.Label97, Me.Label98, Me.Label99, Me.Label100, Me.Label101, Me.Label102, Me.Label103, Me.lblAdjMode_203, Me.lblAdjMode_202, Me.Label107, Me.Label108, Me.Label109, Me.Label110, Me.Label111, Me.Label112, Me.Label113, Me.Label114, Me.Label115, Me.lblAdjMode_201, Me.lblAdjMode_200, Me.cboAdj4816_2AFF, Me.cboAdj4816_2AFE, Me.cboAdj4816_2AFD, Me.cboAdj4816_2AFC, Me.cboAdj4816_2AFB, Me.cboAdj4816_2AFA, Me.cboAdj4816_2AF9, Me.cboAdj4816_2AF8, Me.cboAdj4816_2AF7, Me.cboAdj4816_2AF4, Me.cboAdj4816_2AF3, Me.cboAdj4816_2AF2, Me.cboAdj4816_2AF1, Me.cboAdj4816_2AF0, Me.cboAdj4816_2AEF, Me.cboAdj4816_2AEE, Me.cboAdj4816_2AED, Me.cboAdj4816_2AEC, Me.cboAdj4816_2AF6, Me.cboAdj4816_2AEB, Me.cboAdj4816_2AE9, Me.cboAdj4816_2AE8, Me.cboAdj4816_2AE7, Me.cboAdj4816_2AE6, Me.cboAdj4816_2AE5, Me.Label124, Me.Label125, Me.cboAdj4816_2AE4, Me.Label126, Me.cboAdj4816_2B06, Me.Label200, Me.cboAdj4816_2B07, Me.Label201, Me.cboAdj4816_2B08, Me.Label202, Me.cboAdj4816_2B09, Me.Label203, Me.cboAdj4816_2B0A, Me.Label204, Me.cboAdj4816_2B0B, Me.Label205, Me.cboAdj4816_2B0C, Me.Label208, Me.cboAdj4816_2B0D, Me.Label209, Me.cboAdj4816_2B0E, Me.Label210, Me.cboAdj4816_2B0F, Me.Label211, Me.cboAdj4816_2B10, Me.Label212, Me.cboAdj4816_2B11, Me.Label213, Me.cboAdj4816_2B12, Me.Label214, Me.cboAdj4816_2B13, Me.Label215, Me.cboAdj4816_2B14, Me.Label216, Me.cboAdj4816_2B15, Me.Label217, Me.cboAdj4816_2B16, Me.Label220, Me.cboAdj4816_2B17, Me.Label221, Me.cboAdj4816_2B18, Me.Label222, Me.cboAdj4816_2B19, Me.Label223, Me.cboAdj4816_2B1A, Me.Label224, Me.cboAdj4816_2B1B, Me.Label225, Me.cboAdj4816_2B1C, Me.Label226, Me.cboAdj4816_2B1D, Me.Label227, Me.cboAdj4816_2B1E, Me.Label228, Me.cboAdj4816_2AEA, Me.cboAdj4816_2AF5, Me.cboAdj4816_2B01, Me.cboAdj4816_2B02, Me.cboAdj4816_2B03, Me.cboAdj4816_2B04, Me.cboAdj4816_2B05})
        iTop = AdjLayOutGrid(Me.TabPage9, New System.Windows.Forms.Control() {Me.cboAdj4816_2B1F, Me.Label229, Me.cboAdj4816_2B20, Me.Label232, Me.cboAdj4816_2B21, Me.Label233, Me.cboAdj4816_2B22, Me.Label234, Me.cboAdj4816_2B23, Me.Label235, Me.cboAdj4816_2B24, Me.Label236, Me.cboAdj4816_2B25, Me.Label237, Me.cboAdj4816_2B26, Me.Label238, Me.cboAdj4816_2B27, Me.Label239, Me.cboAdj4816_2B28, Me.Label240, Me.cboAdj4816_2B29, Me.Label241, Me.cboAdj4816_2B2A, Me.Label244, Me.cboAdj4816_2B2B, Me.Label245, Me.cboAdj4816_2B2C, Me.Label246, Me.cboAdj4816_2B2D, Me.cboAdj4816_2B2E, Me.cboAdj4816_2B2F, Me.cboAdj4816_2B32, Me.cboAdj4816_2B30, Me.cboAdj4816_2B31, Me.cboAdj4816_2B33, Me.lblAdjMode_210, Me.cboAdj4816_2B9A, Me.Label248, Me.lblAdjMode_211, Me.lblAdjMode_212, Me.lblAdjMode_213, Me.Label250, Me.Label251, Me.Label252, Me.cboAdj4816_2B67, Me.Label253, Me.cboAdj4816_2B9B, Me.Label254, Me.cboAdj4816_2B95, Me.Label291, Me.cboAdj4816_2B94, Me.cboAdj4816_2B71, Me.cboAdj4816_2B93, Me.cboAdj4816_2BA5, Me.cboAdj4816_2B92, Me.cboAdj4816_2BA6, Me.cboAdj4816_2B91, Me.cboAdj4816_2B90, Me.cboAdj4816_2B72, Me.cboAdj4816_2B73, Me.cboAdj4816_2B74, Me.cboAdj4816_2B75, Me.cboAdj4816_2B8F, Me.cboAdj4816_2B76, Me.lblAdjMode_219, Me.cboAdj4816_2B77, Me.cboAdj4816_2B78, Me.lblAdjMode_218, Me.cboAdj4816_2B79, Me.cboAdj4816_2B8E, Me.cboAdj4816_2B7A, Me.cboAdj4816_2B8D, Me.Label294, Me.cboAdj4816_2B8C, Me.Label295, Me.cboAdj4816_2B8B, Me.Label296, Me.cboAdj4816_2B8A, Me.Label297, Me.cboAdj4816_2B89, Me.Label298, Me.cboAdj4816_2B88, Me.Label299, Me.cboAdj4816_2B87, Me.Label300, Me.cboAdj4816_2B86, Me.Label301, Me.lblAdjMode_214, Me.lblAdjMode_215, Me.cboAdj4816_2B7B, Me.cboAdj4816_2B85, Me.lblAdjMode_217, Me.lblAdjMode_216, Me.cboAdj4816_2B84, Me.cboAdj4816_2B83, Me.cboAdj4816_2B7C, Me.cboAdj4816_2B82, Me.cboAdj4816_2B7D, Me.cboAdj4816_2B81, Me.cboAdj4816_2B7E, Me.cboAdj4816_2B80, Me.cboAdj4816_2B7F, Me.cboAdj4816_2B99, Me.cboAdj4816_2B68, Me.cboAdj4816_2B69, Me.cboAdj4816_2B6A, Me.cboAdj4816_2B6B, Me.cboAdj4816_2B6C, Me.cboAdj4816_2B6D, Me.cboAdj4816_2B6E, Me.cboAdj4816_2B6F, Me.cboAdj4816_2B70, Me.cboAdj4816_2B96, Me.cboAdj4816_2B97, Me.cboAdj4816_2B98, Me.cboAdj4816_2B9C, Me.cboAdj4816_2B9D, Me.cboAdj4816_2B9E, Me.cboAdj4816_2B9F, Me.cboAdj4816_2BA0, Me.cboAdj4816_2BA1, Me.cboAdj4816_2BA2, Me.cboAdj4816_2BA3, Me.cboAdj4816_2BA4})
        iTop = AdjLayOutGrid(Me.TabPage10, New System.Windows.Forms.Control() {Me.lblAdjMode_410, Me.lblAdjMode_409, Me.lblAdjMode_408, Me.lblAdjMode_407, Me.lblAdjMode_406, Me.lblAdjMode_405, Me.lblAdjMode_404, Me.lblAdjMode_403, Me.lblAdjMode_402, Me.lblAdjMode_401, Me.lblAdjMode_301, Me.lblAdjMode_300, Me.cboAdj4816_2F89, Me.cboAdj4816_2BA7, Me.cboAdj4816_2BA8, Me.cboAdj4816_2BCB, Me.cboAdj4816_2BA9, Me.cboAdj4816_2BCA, Me.cboAdj4816_2BAA, Me.cboAdj4816_2BC9, Me.cboAdj4816_2BAB, Me.cboAdj4816_2BC8, Me.cboAdj4816_2BAC, Me.cboAdj4816_2BC7, Me.cboAdj4816_2BAD, Me.cboAdj4816_2BC6, Me.cboAdj4816_2BC5, Me.cboAdj4816_2BC4, Me.cboAdj4816_2BC3, Me.cboAdj4816_2BC2, Me.cboAdj4816_2BC1, Me.Label302, Me.cboAdj4816_2BC0, Me.cboAdj4816_2BBF, Me.cboAdj4816_2BAE, Me.cboAdj4816_2BBE, Me.cboAdj4816_2BBD, Me.cboAdj4816_2BBC, Me.cboAdj4816_2BAF, Me.cboAdj4816_2BBB, Me.cboAdj4816_2BB0, Me.cboAdj4816_2BBA, Me.cboAdj4816_2BB1, Me.cboAdj4816_2BB9, Me.cboAdj4816_2BB2, Me.cboAdj4816_2BB3, Me.cboAdj4816_2BB4, Me.cboAdj4816_2BB8, Me.cboAdj4816_2BB5, Me.cboAdj4816_2BB6, Me.cboAdj4816_2BB7, Me.lblAdjMode_510, Me.lblAdjMode_509, Me.lblAdjMode_508, Me.lblAdjMode_507, Me.lblAdjMode_506, Me.lblAdjMode_505, Me.lblAdjMode_504, Me.lblAdjMode_503, Me.lblAdjMode_502, Me.cboAdj4816_2BFF, Me.cboAdj4816_2BFE, Me.cboAdj4816_2BFD, Me.cboAdj4816_2BFC, Me.cboAdj4816_2BFB, Me.cboAdj4816_2BFA, Me.cboAdj4816_2BF9, Me.cboAdj4816_2BF8, Me.cboAdj4816_2BF7, Me.cboAdj4816_2BF4, Me.cboAdj4816_2BF3, Me.cboAdj4816_2BF2, Me.cboAdj4816_2BF1, Me.cboAdj4816_2BF0, Me.cboAdj4816_2BEF, Me.cboAdj4816_2BEE, Me.cboAdj4816_2BED, Me.cboAdj4816_2BEC, Me.cboAdj4816_2BF6, Me.lblAdjMode_501, Me.lblAdjMode_303, Me.cboAdj4816_2BEB, Me.lblAdjMode_302, Me.cboAdj4816_2BCC, Me.lblAdjMode_600, Me.lblAdjMode_500, Me.cboAdj4816_2BEA, Me.cboAdj4816_2BF5, Me.lblAdjMode_400, Me.lblAdjMode_701, Me.lblAdjMode_700, Me.lblAdjMode_702, Me.lblAdjMode_703, Me.lblAdjMode_705, Me.lblAdjMode_704, Me.lblAdjMode_706, Me.lblAdjMode_708, Me.lblAdjMode_707, Me.cboAdj4816_2FF3, Me.Label549, Me.Label550, Me.lblAdjMode_824, Me.lblAdjMode_826, Me.lblAdjMode_827, Me.lblAdjMode_828, Me.lblAdjMode_829, Me.lblAdjMode_830, Me.lblAdjMode_825, Me.lblAdjMode_832, Me.lblAdjMode_833, Me.lblAdjMode_834, Me.lblAdjMode_835, Me.lblAdjMode_831, Me.lblAdjMode_823, Me.lblAdjMode_822, Me.lblAdjMode_821, Me.lblAdjMode_820, Me.lblAdjMode_813, Me.lblAdjMode_808, Me.lblAdjMode_815, Me.lblAdjMode_812, Me.lblAdjMode_816, Me.lblAdjMode_810, Me.lblAdjMode_817, Me.lblAdjMode_818, Me.lblAdjMode_811, Me.lblAdjMode_819, Me.lblAdjMode_814, Me.lblAdjMode_807, Me.lblAdjMode_806, Me.lblAdjMode_804, Me.lblAdjMode_801, Me.lblAdjMode_802, Me.lblAdjMode_800, Me.lblAdjMode_803, Me.lblAdjMode_846, Me.lblAdjMode_845, Me.lblAdjMode_844, Me.lblAdjMode_843, Me.lblAdjMode_842, Me.lblAdjMode_841, Me.lblAdjMode_840, Me.lblAdjMode_839, Me.lblAdjMode_838, Me.lblAdjMode_837, Me.lblAdjMode_836, Me.lblAdjMode_848, Me.lblAdjMode_847, Me.lblAdjMode_865})
        iTop = AdjLayOutGrid(Me.tpPwr_0, New System.Windows.Forms.Control() {})
        Me.tcAdj4816_5.Location = New System.Drawing.Point(0, iTop)
        Me.tcAdj4816_5.Size = New System.Drawing.Size(1240, 720)
        Me.tpPwr_0.Controls.Add(Me.tcAdj4816_5)
        iTop = AdjLayOutGrid(Me.tpRelatedPara_1, New System.Windows.Forms.Control() {Me.radBatPara_84_30, Me.radBatPara_42_30, Me.gbMemory_0, Me.gbMemory_1, Me.radSs_ZiMo_1, Me.radSs_ZiMo_0, Me.radSs_ChtFont, Me.radSs_ChsFont, Me.Label483, Me.radSs_W25Q128_16MB, Me.radSs_W25Q64_8MB, Me.radSs_W25Q32_4MB, Me.Label485})
        iTop = AdjLayOutGrid(Me.tpRxTune_2, New System.Windows.Forms.Control() {Me.cboAdj4819_RxTune_35, Me.cboAdj4819_RxTune_34, Me.cboAdj4819_RxTune_33, Me.cboAdj4819_RxTune_32, Me.cboAdj4819_RxTune_31, Me.cboAdj4819_RxTune_30, Me.Label461, Me.Label462, Me.Label463, Me.Label464, Me.Label465, Me.Label466, Me.Label467, Me.Label468, Me.Label469, Me.cboAdj4819_RxTune_29, Me.cboAdj4819_RxTune_28, Me.cboAdj4819_RxTune_27, Me.cboAdj4819_RxTune_26, Me.cboAdj4819_RxTune_25, Me.cboAdj4819_RxTune_24, Me.cboAdj4819_RxTune_23, Me.cboAdj4819_RxTune_22, Me.cboAdj4819_RxTune_21, Me.cboAdj4819_RxTune_20, Me.Label470, Me.Label473, Me.Label474, Me.Label475, Me.Label476, Me.Label477, Me.Label478, Me.Label479, Me.Label480, Me.Label481, Me.cboAdj4819_RxTune_19, Me.cboAdj4819_RxTune_18, Me.cboAdj4819_RxTune_17, Me.cboAdj4819_RxTune_16, Me.cboAdj4819_RxTune_15, Me.cboAdj4819_RxTune_14, Me.cboAdj4819_RxTune_13, Me.cboAdj4819_RxTune_12, Me.cboAdj4819_RxTune_11, Me.cboAdj4819_RxTune_10, Me.Label482, Me.btnAdj4819_RxTuneAllSet, Me.Label21, Me.Label22, Me.cboAdj4819_RxTuneAllSet_1, Me.cboAdj4819_RxTuneAllSet_0, Me.cboAdj4819_RxTuneAllSet_2, Me.cboAdj4819_RxTune_60, Me.Label117, Me.Label118, Me.Label127, Me.Label175, Me.Label193, Me.Label321, Me.Label322, Me.Label323, Me.Label324, Me.cboAdj4819_RxTune_9, Me.cboAdj4819_RxTune_8, Me.cboAdj4819_RxTune_7, Me.cboAdj4819_RxTune_6, Me.cboAdj4819_RxTune_5, Me.cboAdj4819_RxTune_4, Me.cboAdj4819_RxTune_3, Me.cboAdj4819_RxTune_2, Me.cboAdj4819_RxTune_1, Me.cboAdj4819_RxTune_0, Me.Label325, Me.cboAdj4819_RxTune_59, Me.cboAdj4819_RxTune_58, Me.cboAdj4819_RxTune_57, Me.cboAdj4819_RxTune_56, Me.cboAdj4819_RxTune_55, Me.cboAdj4819_RxTune_54, Me.cboAdj4819_RxTune_53, Me.cboAdj4819_RxTune_52, Me.cboAdj4819_RxTune_51, Me.cboAdj4819_RxTune_50, Me.cboAdj4819_RxTune_49, Me.cboAdj4819_RxTune_48, Me.cboAdj4819_RxTune_47, Me.cboAdj4819_RxTune_46, Me.cboAdj4819_RxTune_45, Me.cboAdj4819_RxTune_44, Me.cboAdj4819_RxTune_43, Me.cboAdj4819_RxTune_42, Me.cboAdj4819_RxTune_41, Me.cboAdj4819_RxTune_40, Me.cboAdj4819_RxTune_39, Me.cboAdj4819_RxTune_38, Me.cboAdj4819_RxTune_37, Me.cboAdj4819_RxTune_36, Me.Label58, Me.Label89, Me.btnAdj4819_RxSense_DefSet, Me.cboAdj4819_RxSense_LnaGain, Me.cboAdj4819_RxSense_MixGain, Me.cboAdj4819_RxSense_PgaGain, Me.Label177, Me.chkAdj4819_RxSense_UseThisSet, Me.Label173, Me.Label174, Me.cboAdj4819_InPwrOut_High, Me.cboAdj4819_InPwrOut_Middle, Me.cboAdj4819_InPwrOut_Low, Me.chkAdj4819_InPwrOut_UseThisSet})
        iTop = AdjLayOutGrid(Me.tpDevVolume_3, New System.Windows.Forms.Control() {Me.cboAdj4819_BkLigBright_0, Me.cboAdj4819_VolLevel5_4819, Me.cboAdj4819_VolLevel1_4819, Me.cboAdj4819_VolLevel2_4819, Me.cboAdj4819_VolLevel3_4819, Me.lblAdjMode_RxVol_Narrow_Gain1, Me.cboAdj4819_VolLevel4_4819, Me.cboAdj4819_RxVol_Narrow_Gain1, Me.cboAdj4819_RxVol_Narrow_Gain2, Me.cboAdj4819_RxVol_Narrow_Dac12, Me.cboAdj4819_VolLevel0_4819, Me.cboAdj4819_RxVol_Wide_Dac12, Me.cboAdj4819_RxVol_Wide_Gain2, Me.lblAdjMode_RxVol_Wide_Gain1, Me.cboAdj4819_RxVol_Wide_Gain1, Me.cboAdj4819_BkLigBright_1, Me.cboAdj4819_BkLigBright_2, Me.cboAdj4819_BkLigBright_3, Me.cboAdj4819_BkLigBright_4, Me.Label90, Me.Label91, Me.Label92, Me.Label105, Me.Label93, Me.cboAdj4819_BkLigBright_7, Me.cboAdj4819_BkLigBright_8, Me.cboAdj4819_BkLigBright_9, Me.Label106, Me.Label326, Me.Label337, Me.Label455, Me.cboAdj4819_BkLigBright_5, Me.cboAdj4819_BkLigBright_6, Me.cboAdj4819_RxVol_Narrow_Dac12_DeNoise, Me.cboAdj4819_RxVol_Wide_Dac12_DeNoise, Me.Label484, Me.Label472, Me.cboAdj4819_VolLevel6_4819, Me.cboAdj4819_VolLevel7_4819, Me.cboAdj4819_VolLevel8_4819, Me.cboAdj4819_VolLevel9_4819, Me.cboAdj4819_VolLevel10_4819})
        iTop = AdjLayOutGrid(Me.tpKey_4, New System.Windows.Forms.Control() {Me.radEncKey_1004, Me.radEncKey_1003, Me.radEncKey_1002, Me.radEncKey_1001, Me.Label119, Me.lblAdj4819_AdKeyPwrOnLong, Me.lblAdj4819_AdKeyPwrOnShort, Me.lblAdj4819_AdKeySk8Long, Me.lblAdj4819_AdKeySk8Short, Me.lblAdj4819_AdKeySk7Long, Me.lblAdj4819_AdKeySk7Short, Me.lblAdj4819_AdKeySk6Long, Me.lblAdj4819_AdKeySk6Short, Me.lblAdj4819_AdKeySk5Long, Me.lblAdj4819_AdKeySk5Short, Me.lblAdj4819_AdKeySk4Long, Me.cboAdj4819_AdKeySk4Long, Me.lblAdj4819_AdKeySk4Short, Me.cboAdj4819_AdKeySk4Short, Me.lblAdj4819_AdKeyCnt, Me.chkAdj4819_AdKeyCnt, Me.chkAdj4819_AdKeyEnable, Me.cboAdj4816_EncKeySort, Me.chkAdj4819_ForcePfKeySwiCh, Me.Label551, Me.chkAdj4819_Use360Key, Me.cboAdj4819_AdKeyPwrOnLong, Me.cboAdj4819_AdKeyPwrOnShort, Me.cboAdj4819_AdKeySk8Long, Me.cboAdj4819_AdKeySk8Short, Me.cboAdj4819_AdKeySk7Long, Me.cboAdj4819_AdKeySk7Short, Me.cboAdj4819_AdKeySk6Long, Me.cboAdj4819_AdKeySk6Short, Me.cboAdj4819_AdKeySk5Long, Me.cboAdj4819_AdKeySk5Short, Me.chkAdj4819_MatKeySort, Me.cboAdj4816_LcdSort})
        iTop = AdjLayOutGrid(Me.tpSqlLevel_5, New System.Windows.Forms.Control() {Me.btnAdj4819_SqlAllSet_8, Me.gbWideAllSet, Me.gbNarrowAllSet, Me.cboAdj4819_AdjThresSql_5, Me.Label354, Me.cboAdj4819_AdjThresSql_4, Me.Label355, Me.cboAdj4819_AdjThresSql_0, Me.cboAdj4819_AdjThresSql_3, Me.Label356, Me.Label357, Me.cboAdj4819_AdjThresSql_1, Me.cboAdj4819_AdjThresSql_2, Me.Label358, Me.cboAdj4819_AdjWideSql_66, Me.cboAdj4819_AdjWideSql_65, Me.cboAdj4819_AdjWideSql_64, Me.cboAdj4819_AdjWideSql_63, Me.cboAdj4819_AdjWideSql_62, Me.cboAdj4819_AdjWideSql_61, Me.cboAdj4819_AdjNarrSql_66, Me.cboAdj4819_AdjNarrSql_65, Me.cboAdj4819_AdjNarrSql_64, Me.cboAdj4819_AdjNarrSql_63, Me.cboAdj4819_AdjNarrSql_62, Me.cboAdj4819_AdjNarrSql_61, Me.cboAdj4819_AdjWideSql_60, Me.Label372, Me.cboAdj4819_AdjNarrSql_60, Me.Label373, Me.cboAdj4819_AdjWideSql_9, Me.cboAdj4819_AdjWideSql_8, Me.cboAdj4819_AdjWideSql_7, Me.cboAdj4819_AdjWideSql_6, Me.cboAdj4819_AdjWideSql_5, Me.cboAdj4819_AdjWideSql_4, Me.cboAdj4819_AdjWideSql_3, Me.cboAdj4819_AdjWideSql_2, Me.cboAdj4819_AdjWideSql_1, Me.cboAdj4819_AdjNarrSql_9, Me.cboAdj4819_AdjNarrSql_8, Me.cboAdj4819_AdjNarrSql_7, Me.cboAdj4819_AdjNarrSql_6, Me.cboAdj4819_AdjNarrSql_5, Me.cboAdj4819_AdjNarrSql_4, Me.cboAdj4819_AdjNarrSql_3, Me.cboAdj4819_AdjNarrSql_2, Me.cboAdj4819_AdjNarrSql_1, Me.cboAdj4819_AdjWideSql_0, Me.Label384, Me.cboAdj4819_AdjNarrSql_0, Me.Label385, Me.cboAdj4819_AdjWideSql_59, Me.cboAdj4819_AdjWideSql_58, Me.cboAdj4819_AdjWideSql_57, Me.cboAdj4819_AdjWideSql_56, Me.cboAdj4819_AdjWideSql_55, Me.cboAdj4819_AdjWideSql_54, Me.cboAdj4819_AdjWideSql_53, Me.cboAdj4819_AdjWideSql_52, Me.cboAdj4819_AdjWideSql_51, Me.cboAdj4819_AdjNarrSql_59, Me.cboAdj4819_AdjNarrSql_58, Me.cboAdj4819_AdjNarrSql_57, Me.cboAdj4819_AdjNarrSql_56, Me.cboAdj4819_AdjNarrSql_55, Me.cboAdj4819_AdjNarrSql_54, Me.cboAdj4819_AdjNarrSql_53, Me.cboAdj4819_AdjNarrSql_52, Me.cboAdj4819_AdjNarrSql_51, Me.cboAdj4819_AdjWideSql_50, Me.Label416, Me.cboAdj4819_AdjNarrSql_50, Me.Label417, Me.cboAdj4819_AdjWideSql_49, Me.cboAdj4819_AdjWideSql_48, Me.cboAdj4819_AdjWideSql_47, Me.cboAdj4819_AdjWideSql_46, Me.cboAdj4819_AdjWideSql_45, Me.cboAdj4819_AdjWideSql_44, Me.cboAdj4819_AdjWideSql_43, Me.cboAdj4819_AdjWideSql_42, Me.cboAdj4819_AdjWideSql_41, Me.cboAdj4819_AdjNarrSql_49, Me.cboAdj4819_AdjNarrSql_48, Me.cboAdj4819_AdjNarrSql_47, Me.cboAdj4819_AdjNarrSql_46, Me.cboAdj4819_AdjNarrSql_45, Me.cboAdj4819_AdjNarrSql_44, Me.cboAdj4819_AdjNarrSql_43, Me.cboAdj4819_AdjNarrSql_42, Me.cboAdj4819_AdjNarrSql_41, Me.cboAdj4819_AdjWideSql_40, Me.Label418, Me.cboAdj4819_AdjNarrSql_40, Me.Label419, Me.cboAdj4819_AdjWideSql_39, Me.cboAdj4819_AdjWideSql_38, Me.cboAdj4819_AdjWideSql_37, Me.cboAdj4819_AdjWideSql_36, Me.cboAdj4819_AdjWideSql_35, Me.cboAdj4819_AdjWideSql_34, Me.cboAdj4819_AdjWideSql_33, Me.cboAdj4819_AdjWideSql_32, Me.cboAdj4819_AdjWideSql_31, Me.cboAdj4819_AdjNarrSql_39, Me.cboAdj4819_AdjNarrSql_38, Me.cboAdj4819_AdjNarrSql_37, Me.cboAdj4819_AdjNarrSql_36, Me.cboAdj4819_AdjNarrSql_35, Me.cboAdj4819_AdjNarrSql_34, Me.cboAdj4819_AdjNarrSql_33, Me.cboAdj4819_AdjNarrSql_32, Me.cboAdj4819_AdjNarrSql_31, Me.cboAdj4819_AdjWideSql_30, Me.Label420, Me.cboAdj4819_AdjNarrSql_30, Me.Label421, Me.cboAdj4819_AdjWideSql_29, Me.cboAdj4819_AdjWideSql_28, Me.cboAdj4819_AdjWideSql_27, Me.cboAdj4819_AdjWideSql_26, Me.cboAdj4819_AdjWideSql_25, Me.cboAdj4819_AdjWideSql_24, Me.cboAdj4819_AdjWideSql_23, Me.cboAdj4819_AdjWideSql_22, Me.cboAdj4819_AdjWideSql_21, Me.cboAdj4819_AdjNarrSql_29, Me.cboAdj4819_AdjNarrSql_28, Me.cboAdj4819_AdjNarrSql_27, Me.cboAdj4819_AdjNarrSql_26, Me.cboAdj4819_AdjNarrSql_25, Me.cboAdj4819_AdjNarrSql_24, Me.cboAdj4819_AdjNarrSql_23, Me.cboAdj4819_AdjNarrSql_22, Me.cboAdj4819_AdjNarrSql_21, Me.cboAdj4819_AdjWideSql_20, Me.Label432, Me.cboAdj4819_AdjNarrSql_20, Me.Label433, Me.cboAdj4819_AdjWideSql_19, Me.cboAdj4819_AdjWideSql_18, Me.cboAdj4819_AdjWideSql_17, Me.cboAdj4819_AdjWideSql_16, Me.cboAdj4819_AdjWideSql_15, Me.cboAdj4819_AdjWideSql_14, Me.cboAdj4819_AdjWideSql_13, Me.cboAdj4819_AdjWideSql_12, Me.cboAdj4819_AdjWideSql_11, Me.cboAdj4819_AdjNarrSql_19, Me.cboAdj4819_AdjNarrSql_18, Me.cboAdj4819_AdjNarrSql_17, Me.cboAdj4819_AdjNarrSql_16, Me.cboAdj4819_AdjNarrSql_15, Me.cboAdj4819_AdjNarrSql_14, Me.cboAdj4819_AdjNarrSql_13, Me.cboAdj4819_AdjNarrSql_12, Me.cboAdj4819_AdjNarrSql_11, Me.cboAdj4819_AdjWideSql_10, Me.Label444, Me.cboAdj4819_AdjNarrSql_10, Me.Label445, Me.btnAdj4819_SqlAllSet_1, Me.btnAdj4819_SqlAllSet_0, Me.lblAdj4819_SqlAllSet_0, Me.lblAdj4819_SqlAllSet_2, Me.lblAdj4819_SqlAllSet_1, Me.cboAdj4819_SqlAllSet_1, Me.cboAdj4819_SqlAllSet_3, Me.cboAdj4819_SqlAllSet_0, Me.cboAdj4819_SqlAllSet_2, Me.cboAdj4819_WideSql_0, Me.cboAdj4819_NarrSql_0, Me.cboAdj4819_WideSql_10, Me.cboAdj4819_WideSql_9, Me.cboAdj4819_WideSql_8, Me.cboAdj4819_WideSql_7, Me.cboAdj4819_WideSql_6, Me.cboAdj4819_WideSql_5, Me.cboAdj4819_WideSql_4, Me.cboAdj4819_WideSql_3, Me.cboAdj4819_WideSql_2, Me.cboAdj4819_NarrSql_10, Me.cboAdj4819_NarrSql_9, Me.cboAdj4819_NarrSql_8, Me.cboAdj4819_NarrSql_7, Me.cboAdj4819_NarrSql_6, Me.cboAdj4819_NarrSql_5, Me.cboAdj4819_NarrSql_4, Me.cboAdj4819_NarrSql_3, Me.cboAdj4819_NarrSql_2, Me.cboAdj4819_WideSql_1, Me.cboAdj4819_NarrSql_1, Me.btnAdj4819_SqlAllSet_2, Me.btnAdj4819_SqlAllSet_3, Me.btnAdj4819_SqlAllSet_4, Me.btnAdj4819_SqlAllSet_5, Me.btnAdj4819_SqlAllSet_7, Me.btnAdj4819_SqlAllSet_6, Me.lblAdj4819_Sql_0, Me.lblAdj4819_Sql_1, Me.lblAdj4819_Sql_2, Me.lblAdj4819_Sql_3, Me.lblAdj4819_Sql_4, Me.lblAdj4819_Sql_5, Me.lblAdj4819_Sql_6, Me.lblAdj4819_Sql_7, Me.lblAdj4819_Sql_8, Me.lblAdj4819_Sql_9, Me.lblAdj4819_Sql_19, Me.lblAdj4819_Sql_18, Me.lblAdj4819_Sql_17, Me.lblAdj4819_Sql_16, Me.lblAdj4819_Sql_15, Me.lblAdj4819_Sql_14, Me.lblAdj4819_Sql_13, Me.lblAdj4819_Sql_12, Me.lblAdj4819_Sql_11, Me.lblAdj4819_Sql_10, Me.lblAdj4819_Sql_29, Me.lblAdj4819_Sql_28, Me.lblAdj4819_Sql_27, Me.lblAdj4819_Sql_26, Me.lblAdj4819_Sql_25, Me.lblAdj4819_Sql_24, Me.lblAdj4819_Sql_23, Me.lblAdj4819_Sql_22, Me.lblAdj4819_Sql_21, Me.lblAdj4819_Sql_20, Me.lblAdj4819_Sql_39, Me.lblAdj4819_Sql_38, Me.lblAdj4819_Sql_37, Me.lblAdj4819_Sql_36, Me.lblAdj4819_Sql_35, Me.lblAdj4819_Sql_34, Me.lblAdj4819_Sql_33, Me.lblAdj4819_Sql_32, Me.lblAdj4819_Sql_31, Me.lblAdj4819_Sql_30, Me.lblAdj4819_Sql_49, Me.lblAdj4819_Sql_48, Me.lblAdj4819_Sql_47, Me.lblAdj4819_Sql_46, Me.lblAdj4819_Sql_45, Me.lblAdj4819_Sql_44, Me.lblAdj4819_Sql_43, Me.lblAdj4819_Sql_42, Me.lblAdj4819_Sql_41, Me.lblAdj4819_Sql_40, Me.lblAdj4819_Sql_59, Me.lblAdj4819_Sql_58, Me.lblAdj4819_Sql_57, Me.lblAdj4819_Sql_56, Me.lblAdj4819_Sql_55, Me.lblAdj4819_Sql_54, Me.lblAdj4819_Sql_53, Me.lblAdj4819_Sql_52, Me.lblAdj4819_Sql_51, Me.lblAdj4819_Sql_50, Me.lblAdj4819_Sql_66, Me.lblAdj4819_Sql_65, Me.lblAdj4819_Sql_64, Me.lblAdj4819_Sql_63, Me.lblAdj4819_Sql_62, Me.lblAdj4819_Sql_61, Me.lblAdj4819_Sql_60, Me.Label128})
        iTop = AdjLayOutGrid(Me.tpOthers_6, New System.Windows.Forms.Control() {Me.chkAdj4819_LongPreShortTime, Me.chkAdj4819_SwiChEntDetFre, Me.Label539, Me.chkAdj4819_PwrOnSk3, Me.Label542, Me.Label543, Me.cboAdj4819_TxPowerTotalAdjDat, Me.cboAdj4819_FreOffsetAdjDat, Me.chkAdj4819_TxPowerTotalAdjEnable, Me.chkAdj4819_FreOffsetAdjEnable, Me.lblAdj4819_PwrAllSet_0, Me.lblAdj4819_PwrAllSet_1, Me.cboAdj4819_PwrAllSet_1, Me.cboAdj4819_PwrAllSet_0, Me.cboAdj4819_PwrAllSet_2, Me.lblAdj4819_PwrAllSet_2, Me.lblAdj4819_PwrAllSet_3, Me.cboAdj4819_PwrAllSet_4, Me.cboAdj4819_PwrAllSet_3, Me.cboAdj4819_PwrAllSet_5, Me.lblAdj4819_PwrAllSet_4, Me.lblAdj4819_PwrAllSet_5, Me.cboAdj4819_PwrAllSet_7, Me.cboAdj4819_PwrAllSet_6, Me.cboAdj4819_PwrAllSet_8, Me.cboAdj4819_AdjVox_0, Me.cboAdj4819_AdjVox_1, Me.cboAdj4819_AdjVox_2, Me.cboAdj4819_AdjVox_3, Me.cboAdj4819_AdjVox_4, Me.cboAdj4819_AdjVox_5, Me.cboAdj4819_AdjVox_7, Me.cboAdj4819_AdjVox_8, Me.cboAdj4819_AdjVox_9, Me.cboAdj4819_AdjVox_10, Me.cboAdj4819_AdjVox_6, Me.cboAdj4819_RxResp_3000Hz, Me.cboAdj4819_RxResp_300Hz, Me.cboAdj4819_TxResp_3000Hz, Me.cboAdj4819_TxResp_300Hz, Me.cboAdj4819_Wide_Compand, Me.cboAdj4819_Narr_Compand, Me.cboAdj4819_ModuSens_Coarse, Me.cboAdj4819_CtcssDev, Me.cboAdj4819_ModuSens_Fine, Me.cboAdj4819_DcsDev, Me.cboAdj4819_MicSens, Me.radAdj4819_BatCfg_20, Me.radAdj4819_BatCfg_18, Me.radAdj4819_BatCfg_16, Me.radAdj4819_BatCfg_19, Me.radAdj4819_BatCfg_17, Me.radAdj4819_BatCfg_0, Me.chkAdj4819_TxPower4819Output, Me.cboAdj4819_EndToneDev, Me.cboAdj4819_ChTotalCnt, Me.Label460, Me.lblAdj4819_0, Me.cboAdj4819_MicSens_DeNoise, Me.chkAdj4819_HaveDeNoiseModu, Me.Label486, Me.cboAdj4819_ShowRange_1, Me.cboAdj4819_ShowRange_0, Me.Label501, Me.cboAdj4819_ShowRange_3, Me.cboAdj4819_ShowRange_2, Me.Label502, Me.cboAdj4819_ShowRange_5, Me.cboAdj4819_ShowRange_4, Me.Label503, Me.cboAdj4819_ShowRange_7, Me.cboAdj4819_ShowRange_6, Me.cboAdj4819_ShowRange_11, Me.cboAdj4819_ShowRange_10, Me.Label129, Me.cboAdj4819_ShowRange_13, Me.cboAdj4819_ShowRange_12, Me.Label167, Me.cboAdj4819_ShowRange_15, Me.cboAdj4819_ShowRange_14, Me.Label168, Me.cboAdj4819_ShowRange_17, Me.cboAdj4819_ShowRange_16, Me.chkAdj4819_DetFreAutoNext, Me.chkAdj4819_SavePfKeySwiCh, Me.chkAdj4819_SwiAnZone_1_2, Me.chkAdj4819_PttAlwaysTx, Me.chkAdj4819_ForbidVhfTx, Me.chkAdj4819_ForbidUhfTx, Me.chkAdj4819_Cfg3_Bit_0, Me.chkAdj4819_Cfg3_Bit_1, Me.chkAdj4819_Cfg3_Bit_2, Me.chkAdj4819_Cfg3_Bit_3, Me.chkAdj4819_Cfg3_Bit_4, Me.chkAdj4819_Cfg3_Bit_5, Me.chkAdj4819_Cfg3_Bit_6, Me.chkAdj4819_Cfg3_Bit_7})
        iTop = AdjLayOutGrid(Me.tbHiPwr_0, New System.Windows.Forms.Control() {Me.gbHighPwrAllSet, Me.cboAdj4819_PwrHigh_1, Me.Label176, Me.cboAdj4819_PwrHigh_0, Me.cboAdj4819_PwrHigh_2, Me.cboAdj4819_PwrHigh_3, Me.cboAdj4819_PwrHigh_4, Me.cboAdj4819_PwrHigh_5, Me.cboAdj4819_PwrHigh_6, Me.cboAdj4819_PwrHigh_7, Me.cboAdj4819_PwrHigh_8, Me.cboAdj4819_PwrHigh_9, Me.cboAdj4819_PwrHigh_11, Me.Label583, Me.cboAdj4819_PwrHigh_10, Me.cboAdj4819_PwrHigh_12, Me.cboAdj4819_PwrHigh_13, Me.cboAdj4819_PwrHigh_14, Me.cboAdj4819_PwrHigh_15, Me.cboAdj4819_PwrHigh_16, Me.cboAdj4819_PwrHigh_17, Me.cboAdj4819_PwrHigh_18, Me.cboAdj4819_PwrHigh_19, Me.cboAdj4819_PwrHigh_21, Me.Label594, Me.cboAdj4819_PwrHigh_20, Me.cboAdj4819_PwrHigh_22, Me.cboAdj4819_PwrHigh_23, Me.cboAdj4819_PwrHigh_24, Me.cboAdj4819_PwrHigh_25, Me.cboAdj4819_PwrHigh_26, Me.cboAdj4819_PwrHigh_27, Me.cboAdj4819_PwrHigh_28, Me.cboAdj4819_PwrHigh_29, Me.cboAdj4819_PwrHigh_31, Me.Label595, Me.cboAdj4819_PwrHigh_30, Me.cboAdj4819_PwrHigh_32, Me.cboAdj4819_PwrHigh_33, Me.cboAdj4819_PwrHigh_34, Me.cboAdj4819_PwrHigh_35, Me.cboAdj4819_PwrHigh_36, Me.cboAdj4819_PwrHigh_37, Me.cboAdj4819_PwrHigh_38, Me.cboAdj4819_PwrHigh_39, Me.cboAdj4819_PwrHigh_41, Me.Label596, Me.cboAdj4819_PwrHigh_40, Me.cboAdj4819_PwrHigh_42, Me.cboAdj4819_PwrHigh_43, Me.cboAdj4819_PwrHigh_44, Me.cboAdj4819_PwrHigh_45, Me.cboAdj4819_PwrHigh_46, Me.cboAdj4819_PwrHigh_47, Me.cboAdj4819_PwrHigh_48, Me.cboAdj4819_PwrHigh_49, Me.cboAdj4819_PwrHigh_51, Me.Label597, Me.cboAdj4819_PwrHigh_50, Me.cboAdj4819_PwrHigh_52, Me.cboAdj4819_PwrHigh_53, Me.cboAdj4819_PwrHigh_54, Me.cboAdj4819_PwrHigh_55, Me.cboAdj4819_PwrHigh_56, Me.cboAdj4819_PwrHigh_57, Me.cboAdj4819_PwrHigh_58, Me.cboAdj4819_PwrHigh_59, Me.cboAdj4819_PwrHigh_61, Me.Label598, Me.cboAdj4819_PwrHigh_60, Me.cboAdj4819_PwrHigh_62, Me.cboAdj4819_PwrHigh_63, Me.cboAdj4819_PwrHigh_64, Me.cboAdj4819_PwrHigh_65, Me.cboAdj4819_PwrHigh_66, Me.btnAdj4819_PwrAllSet_0, Me.lblAdj4819_PwrHigh_66, Me.lblAdj4819_PwrHigh_65, Me.lblAdj4819_PwrHigh_64, Me.lblAdj4819_PwrHigh_63, Me.lblAdj4819_PwrHigh_62, Me.lblAdj4819_PwrHigh_61, Me.lblAdj4819_PwrHigh_60, Me.lblAdj4819_PwrHigh_59, Me.lblAdj4819_PwrHigh_58, Me.lblAdj4819_PwrHigh_57, Me.lblAdj4819_PwrHigh_56, Me.lblAdj4819_PwrHigh_55, Me.lblAdj4819_PwrHigh_54, Me.lblAdj4819_PwrHigh_53, Me.lblAdj4819_PwrHigh_52, Me.lblAdj4819_PwrHigh_51, Me.lblAdj4819_PwrHigh_50, Me.lblAdj4819_PwrHigh_49, Me.lblAdj4819_PwrHigh_48, Me.lblAdj4819_PwrHigh_47, Me.lblAdj4819_PwrHigh_46, Me.lblAdj4819_PwrHigh_45, Me.lblAdj4819_PwrHigh_44, Me.lblAdj4819_PwrHigh_43, Me.lblAdj4819_PwrHigh_42, Me.lblAdj4819_PwrHigh_41, Me.lblAdj4819_PwrHigh_40, Me.lblAdj4819_PwrHigh_39, Me.lblAdj4819_PwrHigh_38, Me.lblAdj4819_PwrHigh_37, Me.lblAdj4819_PwrHigh_36, Me.lblAdj4819_PwrHigh_35, Me.lblAdj4819_PwrHigh_34, Me.lblAdj4819_PwrHigh_33, Me.lblAdj4819_PwrHigh_32, Me.lblAdj4819_PwrHigh_31, Me.lblAdj4819_PwrHigh_30, Me.lblAdj4819_PwrHigh_29, Me.lblAdj4819_PwrHigh_28, Me.lblAdj4819_PwrHigh_27, Me.lblAdj4819_PwrHigh_26, Me.lblAdj4819_PwrHigh_25, Me.lblAdj4819_PwrHigh_24, Me.lblAdj4819_PwrHigh_23, Me.lblAdj4819_PwrHigh_22, Me.lblAdj4819_PwrHigh_21, Me.lblAdj4819_PwrHigh_20, Me.lblAdj4819_PwrHigh_19, Me.lblAdj4819_PwrHigh_18, Me.lblAdj4819_PwrHigh_17, Me.lblAdj4819_PwrHigh_16, Me.lblAdj4819_PwrHigh_15, Me.lblAdj4819_PwrHigh_14, Me.lblAdj4819_PwrHigh_13, Me.lblAdj4819_PwrHigh_12, Me.lblAdj4819_PwrHigh_11, Me.lblAdj4819_PwrHigh_10, Me.lblAdj4819_PwrHigh_0, Me.lblAdj4819_PwrHigh_1, Me.lblAdj4819_PwrHigh_2, Me.lblAdj4819_PwrHigh_3, Me.lblAdj4819_PwrHigh_4, Me.lblAdj4819_PwrHigh_5, Me.lblAdj4819_PwrHigh_6, Me.lblAdj4819_PwrHigh_7, Me.lblAdj4819_PwrHigh_8, Me.lblAdj4819_PwrHigh_9})
        iTop = AdjLayOutGrid(Me.tbMiPwr_1, New System.Windows.Forms.Control() {Me.cboAdj4819_PwrMid_2, Me.cboAdj4819_PwrMid_3, Me.cboAdj4819_PwrMid_4, Me.cboAdj4819_PwrMid_5, Me.cboAdj4819_PwrMid_6, Me.cboAdj4819_PwrMid_7, Me.cboAdj4819_PwrMid_8, Me.cboAdj4819_PwrMid_9, Me.gbMidPwrAllSet, Me.cboAdj4819_PwrMid_61, Me.Label613, Me.cboAdj4819_PwrMid_60, Me.cboAdj4819_PwrMid_62, Me.cboAdj4819_PwrMid_63, Me.cboAdj4819_PwrMid_64, Me.cboAdj4819_PwrMid_65, Me.cboAdj4819_PwrMid_66, Me.cboAdj4819_PwrMid_51, Me.Label624, Me.cboAdj4819_PwrMid_50, Me.cboAdj4819_PwrMid_52, Me.cboAdj4819_PwrMid_53, Me.cboAdj4819_PwrMid_54, Me.cboAdj4819_PwrMid_55, Me.cboAdj4819_PwrMid_56, Me.cboAdj4819_PwrMid_57, Me.cboAdj4819_PwrMid_58, Me.cboAdj4819_PwrMid_59, Me.cboAdj4819_PwrMid_41, Me.Label635, Me.cboAdj4819_PwrMid_40, Me.cboAdj4819_PwrMid_42, Me.cboAdj4819_PwrMid_43, Me.cboAdj4819_PwrMid_44, Me.cboAdj4819_PwrMid_45, Me.cboAdj4819_PwrMid_46, Me.cboAdj4819_PwrMid_47, Me.cboAdj4819_PwrMid_48, Me.cboAdj4819_PwrMid_49, Me.cboAdj4819_PwrMid_31, Me.Label646, Me.cboAdj4819_PwrMid_30, Me.cboAdj4819_PwrMid_32, Me.cboAdj4819_PwrMid_33, Me.cboAdj4819_PwrMid_34, Me.cboAdj4819_PwrMid_35, Me.cboAdj4819_PwrMid_36, Me.cboAdj4819_PwrMid_37, Me.cboAdj4819_PwrMid_38, Me.cboAdj4819_PwrMid_39, Me.cboAdj4819_PwrMid_21, Me.Label657, Me.cboAdj4819_PwrMid_20, Me.cboAdj4819_PwrMid_22, Me.cboAdj4819_PwrMid_23, Me.cboAdj4819_PwrMid_24, Me.cboAdj4819_PwrMid_25, Me.cboAdj4819_PwrMid_26, Me.cboAdj4819_PwrMid_27, Me.cboAdj4819_PwrMid_28, Me.cboAdj4819_PwrMid_29, Me.cboAdj4819_PwrMid_11, Me.Label668, Me.cboAdj4819_PwrMid_10, Me.cboAdj4819_PwrMid_12, Me.cboAdj4819_PwrMid_13, Me.cboAdj4819_PwrMid_14, Me.cboAdj4819_PwrMid_15, Me.cboAdj4819_PwrMid_16, Me.cboAdj4819_PwrMid_17, Me.cboAdj4819_PwrMid_18, Me.cboAdj4819_PwrMid_19, Me.cboAdj4819_PwrMid_1, Me.Label669, Me.cboAdj4819_PwrMid_0, Me.btnAdj4819_PwrAllSet_1, Me.lblAdj4819_PwrMid_66, Me.lblAdj4819_PwrMid_65, Me.lblAdj4819_PwrMid_64, Me.lblAdj4819_PwrMid_63, Me.lblAdj4819_PwrMid_62, Me.lblAdj4819_PwrMid_61, Me.lblAdj4819_PwrMid_60, Me.lblAdj4819_PwrMid_59, Me.lblAdj4819_PwrMid_58, Me.lblAdj4819_PwrMid_57, Me.lblAdj4819_PwrMid_56, Me.lblAdj4819_PwrMid_55, Me.lblAdj4819_PwrMid_54, Me.lblAdj4819_PwrMid_53, Me.lblAdj4819_PwrMid_52, Me.lblAdj4819_PwrMid_51, Me.lblAdj4819_PwrMid_50, Me.lblAdj4819_PwrMid_49, Me.lblAdj4819_PwrMid_48, Me.lblAdj4819_PwrMid_47, Me.lblAdj4819_PwrMid_46, Me.lblAdj4819_PwrMid_45, Me.lblAdj4819_PwrMid_44, Me.lblAdj4819_PwrMid_43, Me.lblAdj4819_PwrMid_42, Me.lblAdj4819_PwrMid_41, Me.lblAdj4819_PwrMid_40, Me.lblAdj4819_PwrMid_39, Me.lblAdj4819_PwrMid_38, Me.lblAdj4819_PwrMid_37, Me.lblAdj4819_PwrMid_36, Me.lblAdj4819_PwrMid_35, Me.lblAdj4819_PwrMid_34, Me.lblAdj4819_PwrMid_33, Me.lblAdj4819_PwrMid_32, Me.lblAdj4819_PwrMid_31, Me.lblAdj4819_PwrMid_30, Me.lblAdj4819_PwrMid_29, Me.lblAdj4819_PwrMid_28, Me.lblAdj4819_PwrMid_27, Me.lblAdj4819_PwrMid_26, Me.lblAdj4819_PwrMid_25, Me.lblAdj4819_PwrMid_24, Me.lblAdj4819_PwrMid_23, Me.lblAdj4819_PwrMid_22, Me.lblAdj4819_PwrMid_21, Me.lblAdj4819_PwrMid_20, Me.lblAdj4819_PwrMid_19, Me.lblAdj4819_PwrMid_18, Me.lblAdj4819_PwrMid_17, Me.lblAdj4819_PwrMid_16, Me.lblAdj4819_PwrMid_15, Me.lblAdj4819_PwrMid_14, Me.lblAdj4819_PwrMid_13, Me.lblAdj4819_PwrMid_12, Me.lblAdj4819_PwrMid_11, Me.lblAdj4819_PwrMid_10, Me.lblAdj4819_PwrMid_0, Me.lblAdj4819_PwrMid_1, Me.lblAdj4819_PwrMid_2, Me.lblAdj4819_PwrMid_3, Me.lblAdj4819_PwrMid_4, Me.lblAdj4819_PwrMid_5, Me.lblAdj4819_PwrMid_6, Me.lblAdj4819_PwrMid_7, Me.lblAdj4819_PwrMid_8, Me.lblAdj4819_PwrMid_9})
        iTop = AdjLayOutGrid(Me.tbLoPwr_2, New System.Windows.Forms.Control() {Me.cboAdj4819_PwrLow_61, Me.Label687, Me.cboAdj4819_PwrLow_60, Me.cboAdj4819_PwrLow_62, Me.cboAdj4819_PwrLow_63, Me.cboAdj4819_PwrLow_64, Me.cboAdj4819_PwrLow_65, Me.cboAdj4819_PwrLow_66, Me.cboAdj4819_PwrLow_51, Me.Label698, Me.cboAdj4819_PwrLow_50, Me.cboAdj4819_PwrLow_52, Me.cboAdj4819_PwrLow_53, Me.cboAdj4819_PwrLow_54, Me.cboAdj4819_PwrLow_55, Me.cboAdj4819_PwrLow_56, Me.cboAdj4819_PwrLow_57, Me.cboAdj4819_PwrLow_58, Me.cboAdj4819_PwrLow_59, Me.cboAdj4819_PwrLow_41, Me.Label709, Me.cboAdj4819_PwrLow_40, Me.cboAdj4819_PwrLow_42, Me.cboAdj4819_PwrLow_43, Me.cboAdj4819_PwrLow_44, Me.cboAdj4819_PwrLow_45, Me.cboAdj4819_PwrLow_46, Me.cboAdj4819_PwrLow_47, Me.cboAdj4819_PwrLow_48, Me.cboAdj4819_PwrLow_49, Me.gbLowPwrAllSet, Me.cboAdj4819_PwrLow_31, Me.Label720, Me.cboAdj4819_PwrLow_30, Me.cboAdj4819_PwrLow_32, Me.cboAdj4819_PwrLow_33, Me.cboAdj4819_PwrLow_34, Me.cboAdj4819_PwrLow_35, Me.cboAdj4819_PwrLow_36, Me.cboAdj4819_PwrLow_37, Me.cboAdj4819_PwrLow_38, Me.cboAdj4819_PwrLow_39, Me.cboAdj4819_PwrLow_21, Me.Label731, Me.cboAdj4819_PwrLow_20, Me.cboAdj4819_PwrLow_22, Me.cboAdj4819_PwrLow_23, Me.cboAdj4819_PwrLow_24, Me.cboAdj4819_PwrLow_25, Me.cboAdj4819_PwrLow_26, Me.cboAdj4819_PwrLow_27, Me.cboAdj4819_PwrLow_28, Me.cboAdj4819_PwrLow_29, Me.cboAdj4819_PwrLow_11, Me.Label742, Me.cboAdj4819_PwrLow_10, Me.cboAdj4819_PwrLow_12, Me.cboAdj4819_PwrLow_13, Me.cboAdj4819_PwrLow_14, Me.cboAdj4819_PwrLow_15, Me.cboAdj4819_PwrLow_16, Me.cboAdj4819_PwrLow_17, Me.cboAdj4819_PwrLow_18, Me.cboAdj4819_PwrLow_19, Me.cboAdj4819_PwrLow_1, Me.Label743, Me.cboAdj4819_PwrLow_0, Me.cboAdj4819_PwrLow_2, Me.cboAdj4819_PwrLow_3, Me.cboAdj4819_PwrLow_4, Me.cboAdj4819_PwrLow_5, Me.cboAdj4819_PwrLow_6, Me.cboAdj4819_PwrLow_7, Me.cboAdj4819_PwrLow_8, Me.cboAdj4819_PwrLow_9, Me.btnAdj4819_PwrAllSet_2, Me.lblAdj4819_PwrLow_66, Me.lblAdj4819_PwrLow_65, Me.lblAdj4819_PwrLow_64, Me.lblAdj4819_PwrLow_63, Me.lblAdj4819_PwrLow_62, Me.lblAdj4819_PwrLow_61, Me.lblAdj4819_PwrLow_60, Me.lblAdj4819_PwrLow_59, Me.lblAdj4819_PwrLow_58, Me.lblAdj4819_PwrLow_57, Me.lblAdj4819_PwrLow_56, Me.lblAdj4819_PwrLow_55, Me.lblAdj4819_PwrLow_54, Me.lblAdj4819_PwrLow_53, Me.lblAdj4819_PwrLow_52, Me.lblAdj4819_PwrLow_51, Me.lblAdj4819_PwrLow_50, Me.lblAdj4819_PwrLow_49, Me.lblAdj4819_PwrLow_48, Me.lblAdj4819_PwrLow_47, Me.lblAdj4819_PwrLow_46, Me.lblAdj4819_PwrLow_45, Me.lblAdj4819_PwrLow_44, Me.lblAdj4819_PwrLow_43, Me.lblAdj4819_PwrLow_42, Me.lblAdj4819_PwrLow_41, Me.lblAdj4819_PwrLow_40, Me.lblAdj4819_PwrLow_39, Me.lblAdj4819_PwrLow_38, Me.lblAdj4819_PwrLow_37, Me.lblAdj4819_PwrLow_36, Me.lblAdj4819_PwrLow_35, Me.lblAdj4819_PwrLow_34, Me.lblAdj4819_PwrLow_33, Me.lblAdj4819_PwrLow_32, Me.lblAdj4819_PwrLow_31, Me.lblAdj4819_PwrLow_30, Me.lblAdj4819_PwrLow_29, Me.lblAdj4819_PwrLow_28, Me.lblAdj4819_PwrLow_27, Me.lblAdj4819_PwrLow_26, Me.lblAdj4819_PwrLow_25, Me.lblAdj4819_PwrLow_24, Me.lblAdj4819_PwrLow_23, Me.lblAdj4819_PwrLow_22, Me.lblAdj4819_PwrLow_21, Me.lblAdj4819_PwrLow_20, Me.lblAdj4819_PwrLow_19, Me.lblAdj4819_PwrLow_18, Me.lblAdj4819_PwrLow_17, Me.lblAdj4819_PwrLow_16, Me.lblAdj4819_PwrLow_15, Me.lblAdj4819_PwrLow_14, Me.lblAdj4819_PwrLow_13, Me.lblAdj4819_PwrLow_12, Me.lblAdj4819_PwrLow_11, Me.lblAdj4819_PwrLow_10, Me.lblAdj4819_PwrLow_0, Me.lblAdj4819_PwrLow_1, Me.lblAdj4819_PwrLow_2, Me.lblAdj4819_PwrLow_3, Me.lblAdj4819_PwrLow_4, Me.lblAdj4819_PwrLow_5, Me.lblAdj4819_PwrLow_6, Me.lblAdj4819_PwrLow_7, Me.lblAdj4819_PwrLow_8, Me.lblAdj4819_PwrLow_9})
        ' The handlers dispatch on Tag: the adjust lists carry the number their handler maps to the
        ' byte Adj4816FetchConfig shows in them (a hex name is its own address, as in the other
        ' designers), the all-set buttons and battery options the number of their case.
        Me.cboAdj4816_2A65.Tag = "&H2A65"
        Me.cboAdj4816_2A64.Tag = "&H2A64"
        Me.cboAdj4816_2A63.Tag = "&H2A63"
        Me.cboAdj4816_2A62.Tag = "&H2A62"
        Me.cboAdj4816_2A61.Tag = "&H2A61"
        Me.cboAdj4816_2A60.Tag = "&H2A60"
        Me.cboAdj4816_2A5F.Tag = "&H2A5F"
        Me.cboAdj4816_2A5E.Tag = "&H2A5E"
        Me.cboAdj4816_2A5D.Tag = "&H2A5D"
        Me.cboAdj4816_2A32.Tag = "&H2A32"
        Me.cboAdj4816_2A31.Tag = "&H2A31"
        Me.cboAdj4816_2A30.Tag = "&H2A30"
        Me.cboAdj4816_2A2F.Tag = "&H2A2F"
        Me.cboAdj4816_2A2E.Tag = "&H2A2E"
        Me.cboAdj4816_2A2D.Tag = "&H2A2D"
        Me.cboAdj4816_2A2C.Tag = "&H2A2C"
        Me.cboAdj4816_2A2B.Tag = "&H2A2B"
        Me.cboAdj4816_2A2A.Tag = "&H2A2A"
        Me.cboAdj4816_2A5C.Tag = "&H2A5C"
        Me.cboAdj4816_2A29.Tag = "&H2A29"
        Me.cboAdj4816_2A5B.Tag = "&H2A5B"
        Me.cboAdj4816_2A5A.Tag = "&H2A5A"
        Me.cboAdj4816_2A59.Tag = "&H2A59"
        Me.cboAdj4816_2A58.Tag = "&H2A58"
        Me.cboAdj4816_2A57.Tag = "&H2A57"
        Me.cboAdj4816_2A56.Tag = "&H2A56"
        Me.cboAdj4816_2A55.Tag = "&H2A55"
        Me.cboAdj4816_2A54.Tag = "&H2A54"
        Me.cboAdj4816_2A53.Tag = "&H2A53"
        Me.cboAdj4816_2A28.Tag = "&H2A28"
        Me.cboAdj4816_2A27.Tag = "&H2A27"
        Me.cboAdj4816_2A26.Tag = "&H2A26"
        Me.cboAdj4816_2A25.Tag = "&H2A25"
        Me.cboAdj4816_2A24.Tag = "&H2A24"
        Me.cboAdj4816_2A23.Tag = "&H2A23"
        Me.cboAdj4816_2A22.Tag = "&H2A22"
        Me.cboAdj4816_2A21.Tag = "&H2A21"
        Me.cboAdj4816_2A20.Tag = "&H2A20"
        Me.cboAdj4816_2A52.Tag = "&H2A52"
        Me.cboAdj4816_2A1F.Tag = "&H2A1F"
        Me.cboAdj4816_2A51.Tag = "&H2A51"
        Me.cboAdj4816_2A50.Tag = "&H2A50"
        Me.cboAdj4816_2A4F.Tag = "&H2A4F"
        Me.cboAdj4816_2A4E.Tag = "&H2A4E"
        Me.cboAdj4816_2A4D.Tag = "&H2A4D"
        Me.cboAdj4816_2A4C.Tag = "&H2A4C"
        Me.cboAdj4816_2A4B.Tag = "&H2A4B"
        Me.cboAdj4816_2A4A.Tag = "&H2A4A"
        Me.cboAdj4816_2A49.Tag = "&H2A49"
        Me.cboAdj4816_2A1E.Tag = "&H2A1E"
        Me.cboAdj4816_2A1D.Tag = "&H2A1D"
        Me.cboAdj4816_2A1C.Tag = "&H2A1C"
        Me.cboAdj4816_2A1B.Tag = "&H2A1B"
        Me.cboAdj4816_2A1A.Tag = "&H2A1A"
        Me.cboAdj4816_2A19.Tag = "&H2A19"
        Me.cboAdj4816_2A18.Tag = "&H2A18"
        Me.cboAdj4816_2A17.Tag = "&H2A17"
        Me.cboAdj4816_2A16.Tag = "&H2A16"
        Me.cboAdj4816_2A48.Tag = "&H2A48"
        Me.cboAdj4816_2A15.Tag = "&H2A15"
        Me.cboAdj4816_2A47.Tag = "&H2A47"
        Me.cboAdj4816_2A46.Tag = "&H2A46"
        Me.cboAdj4816_2A45.Tag = "&H2A45"
        Me.cboAdj4816_2A44.Tag = "&H2A44"
        Me.cboAdj4816_2A43.Tag = "&H2A43"
        Me.cboAdj4816_2A42.Tag = "&H2A42"
        Me.cboAdj4816_2A41.Tag = "&H2A41"
        Me.cboAdj4816_2A40.Tag = "&H2A40"
        Me.cboAdj4816_2A3F.Tag = "&H2A3F"
        Me.cboAdj4816_2A14.Tag = "&H2A14"
        Me.cboAdj4816_2A13.Tag = "&H2A13"
        Me.cboAdj4816_2A12.Tag = "&H2A12"
        Me.cboAdj4816_2A11.Tag = "&H2A11"
        Me.cboAdj4816_2A10.Tag = "&H2A10"
        Me.cboAdj4816_2A0F.Tag = "&H2A0F"
        Me.cboAdj4816_2A0E.Tag = "&H2A0E"
        Me.cboAdj4816_2A0D.Tag = "&H2A0D"
        Me.cboAdj4816_2A0C.Tag = "&H2A0C"
        Me.cboAdj4816_2A3E.Tag = "&H2A3E"
        Me.cboAdj4816_2A0B.Tag = "&H2A0B"
        Me.cboAdj4816_2A3D.Tag = "&H2A3D"
        Me.cboAdj4816_2A3C.Tag = "&H2A3C"
        Me.cboAdj4816_2A3B.Tag = "&H2A3B"
        Me.cboAdj4816_2A3A.Tag = "&H2A3A"
        Me.cboAdj4816_2A39.Tag = "&H2A39"
        Me.cboAdj4816_2A38.Tag = "&H2A38"
        Me.cboAdj4816_2A37.Tag = "&H2A37"
        Me.cboAdj4816_2A36.Tag = "&H2A36"
        Me.cboAdj4816_2A35.Tag = "&H2A35"
        Me.cboAdj4816_2A0A.Tag = "&H2A0A"
        Me.cboAdj4816_2A09.Tag = "&H2A09"
        Me.cboAdj4816_2A08.Tag = "&H2A08"
        Me.cboAdj4816_2A07.Tag = "&H2A07"
        Me.cboAdj4816_2A06.Tag = "&H2A06"
        Me.cboAdj4816_2A05.Tag = "&H2A05"
        Me.cboAdj4816_2A04.Tag = "&H2A04"
        Me.cboAdj4816_2A03.Tag = "&H2A03"
        Me.cboAdj4816_2A02.Tag = "&H2A02"
        Me.cboAdj4816_2A34.Tag = "&H2A34"
        Me.cboAdj4816_2A01.Tag = "&H2A01"
        Me.cboAdj4816_2A98.Tag = "&H2A98"
        Me.cboAdj4816_2A97.Tag = "&H2A97"
        Me.cboAdj4816_2A96.Tag = "&H2A96"
        Me.cboAdj4816_2A95.Tag = "&H2A95"
        Me.cboAdj4816_2A94.Tag = "&H2A94"
        Me.cboAdj4816_2A93.Tag = "&H2A93"
        Me.cboAdj4816_2A92.Tag = "&H2A92"
        Me.cboAdj4816_2A91.Tag = "&H2A91"
        Me.cboAdj4816_2A90.Tag = "&H2A90"
        Me.cboAdj4816_2ACB.Tag = "&H2ACB"
        Me.cboAdj4816_2ACA.Tag = "&H2ACA"
        Me.cboAdj4816_2AC9.Tag = "&H2AC9"
        Me.cboAdj4816_2AC8.Tag = "&H2AC8"
        Me.cboAdj4816_2AC7.Tag = "&H2AC7"
        Me.cboAdj4816_2AC6.Tag = "&H2AC6"
        Me.cboAdj4816_2AC5.Tag = "&H2AC5"
        Me.cboAdj4816_2AC4.Tag = "&H2AC4"
        Me.cboAdj4816_2AC3.Tag = "&H2AC3"
        Me.cboAdj4816_2A8F.Tag = "&H2A8F"
        Me.cboAdj4816_2AC2.Tag = "&H2AC2"
        Me.cboAdj4816_2A8E.Tag = "&H2A8E"
        Me.cboAdj4816_2A8D.Tag = "&H2A8D"
        Me.cboAdj4816_2A8C.Tag = "&H2A8C"
        Me.cboAdj4816_2A8B.Tag = "&H2A8B"
        Me.cboAdj4816_2A8A.Tag = "&H2A8A"
        Me.cboAdj4816_2A89.Tag = "&H2A89"
        Me.cboAdj4816_2A88.Tag = "&H2A88"
        Me.cboAdj4816_2A87.Tag = "&H2A87"
        Me.cboAdj4816_2A86.Tag = "&H2A86"
        Me.cboAdj4816_2AC1.Tag = "&H2AC1"
        Me.cboAdj4816_2AC0.Tag = "&H2AC0"
        Me.cboAdj4816_2ABF.Tag = "&H2ABF"
        Me.cboAdj4816_2ABE.Tag = "&H2ABE"
        Me.cboAdj4816_2ABD.Tag = "&H2ABD"
        Me.cboAdj4816_2ABC.Tag = "&H2ABC"
        Me.cboAdj4816_2ABB.Tag = "&H2ABB"
        Me.cboAdj4816_2ABA.Tag = "&H2ABA"
        Me.cboAdj4816_2AB9.Tag = "&H2AB9"
        Me.cboAdj4816_2A85.Tag = "&H2A85"
        Me.cboAdj4816_2AB8.Tag = "&H2AB8"
        Me.cboAdj4816_2A84.Tag = "&H2A84"
        Me.cboAdj4816_2A83.Tag = "&H2A83"
        Me.cboAdj4816_2A82.Tag = "&H2A82"
        Me.cboAdj4816_2A81.Tag = "&H2A81"
        Me.cboAdj4816_2A80.Tag = "&H2A80"
        Me.cboAdj4816_2A7F.Tag = "&H2A7F"
        Me.cboAdj4816_2A7E.Tag = "&H2A7E"
        Me.cboAdj4816_2A7D.Tag = "&H2A7D"
        Me.cboAdj4816_2A7C.Tag = "&H2A7C"
        Me.cboAdj4816_2AB7.Tag = "&H2AB7"
        Me.cboAdj4816_2AB6.Tag = "&H2AB6"
        Me.cboAdj4816_2AB5.Tag = "&H2AB5"
        Me.cboAdj4816_2AB4.Tag = "&H2AB4"
        Me.cboAdj4816_2AB3.Tag = "&H2AB3"
        Me.cboAdj4816_2AB2.Tag = "&H2AB2"
        Me.cboAdj4816_2AB1.Tag = "&H2AB1"
        Me.cboAdj4816_2AB0.Tag = "&H2AB0"
        Me.cboAdj4816_2AAF.Tag = "&H2AAF"
        Me.cboAdj4816_2A7B.Tag = "&H2A7B"
        Me.cboAdj4816_2AAE.Tag = "&H2AAE"
        Me.cboAdj4816_2A7A.Tag = "&H2A7A"
        Me.cboAdj4816_2A79.Tag = "&H2A79"
        Me.cboAdj4816_2A78.Tag = "&H2A78"
        Me.cboAdj4816_2A77.Tag = "&H2A77"
        Me.cboAdj4816_2A76.Tag = "&H2A76"
        Me.cboAdj4816_2A75.Tag = "&H2A75"
        Me.cboAdj4816_2A74.Tag = "&H2A74"
        Me.cboAdj4816_2A73.Tag = "&H2A73"
        Me.cboAdj4816_2A72.Tag = "&H2A72"
        Me.cboAdj4816_2AAD.Tag = "&H2AAD"
        Me.cboAdj4816_2AAC.Tag = "&H2AAC"
        Me.cboAdj4816_2AAB.Tag = "&H2AAB"
        Me.cboAdj4816_2AAA.Tag = "&H2AAA"
        Me.cboAdj4816_2AA9.Tag = "&H2AA9"
        Me.cboAdj4816_2AA8.Tag = "&H2AA8"
        Me.cboAdj4816_2AA7.Tag = "&H2AA7"
        Me.cboAdj4816_2AA6.Tag = "&H2AA6"
        Me.cboAdj4816_2AA5.Tag = "&H2AA5"
        Me.cboAdj4816_2A71.Tag = "&H2A71"
        Me.cboAdj4816_2AA4.Tag = "&H2AA4"
        Me.cboAdj4816_2A70.Tag = "&H2A70"
        Me.cboAdj4816_2A6F.Tag = "&H2A6F"
        Me.cboAdj4816_2A6E.Tag = "&H2A6E"
        Me.cboAdj4816_2A6D.Tag = "&H2A6D"
        Me.cboAdj4816_2A6C.Tag = "&H2A6C"
        Me.cboAdj4816_2A6B.Tag = "&H2A6B"
        Me.cboAdj4816_2A6A.Tag = "&H2A6A"
        Me.cboAdj4816_2A69.Tag = "&H2A69"
        Me.cboAdj4816_2A68.Tag = "&H2A68"
        Me.cboAdj4816_2AA3.Tag = "&H2AA3"
        Me.cboAdj4816_2AA2.Tag = "&H2AA2"
        Me.cboAdj4816_2AA1.Tag = "&H2AA1"
        Me.cboAdj4816_2AA0.Tag = "&H2AA0"
        Me.cboAdj4816_2A9F.Tag = "&H2A9F"
        Me.cboAdj4816_2A9E.Tag = "&H2A9E"
        Me.cboAdj4816_2A9D.Tag = "&H2A9D"
        Me.cboAdj4816_2A9C.Tag = "&H2A9C"
        Me.cboAdj4816_2A9B.Tag = "&H2A9B"
        Me.cboAdj4816_2A67.Tag = "&H2A67"
        Me.cboAdj4816_2A9A.Tag = "&H2A9A"
        Me.cboAdj4816_2AFF.Tag = "&H2AFF"
        Me.cboAdj4816_2AFE.Tag = "&H2AFE"
        Me.cboAdj4816_2AFD.Tag = "&H2AFD"
        Me.cboAdj4816_2AFC.Tag = "&H2AFC"
        Me.cboAdj4816_2AFB.Tag = "&H2AFB"
        Me.cboAdj4816_2AFA.Tag = "&H2AFA"
        Me.cboAdj4816_2AF9.Tag = "&H2AF9"
        Me.cboAdj4816_2AF8.Tag = "&H2AF8"
        Me.cboAdj4816_2AF7.Tag = "&H2AF7"
        Me.cboAdj4816_2AF4.Tag = "&H2AF4"
        Me.cboAdj4816_2AF3.Tag = "&H2AF3"
        Me.cboAdj4816_2AF2.Tag = "&H2AF2"
        Me.cboAdj4816_2AF1.Tag = "&H2AF1"
        Me.cboAdj4816_2AF0.Tag = "&H2AF0"
        Me.cboAdj4816_2AEF.Tag = "&H2AEF"
        Me.cboAdj4816_2AEE.Tag = "&H2AEE"
        Me.cboAdj4816_2AED.Tag = "&H2AED"
        Me.cboAdj4816_2AEC.Tag = "&H2AEC"
        Me.cboAdj4816_2AF6.Tag = "&H2AF6"
        Me.cboAdj4816_2AEB.Tag = "&H2AEB"
        Me.cboAdj4816_2B01.Tag = "&H2B01"
        Me.cboAdj4816_2B02.Tag = "&H2B02"
        Me.cboAdj4816_2B03.Tag = "&H2B03"
        Me.cboAdj4816_2B04.Tag = "&H2B04"
        Me.cboAdj4816_2B05.Tag = "&H2B05"
        Me.cboAdj4816_2B06.Tag = "&H2B06"
        Me.cboAdj4816_2B07.Tag = "&H2B07"
        Me.cboAdj4816_2B08.Tag = "&H2B08"
        Me.cboAdj4816_2B09.Tag = "&H2B09"
        Me.cboAdj4816_2B0A.Tag = "&H2B0A"
        Me.cboAdj4816_2B0B.Tag = "&H2B0B"
        Me.cboAdj4816_2B0C.Tag = "&H2B0C"
        Me.cboAdj4816_2B0D.Tag = "&H2B0D"
        Me.cboAdj4816_2B0E.Tag = "&H2B0E"
        Me.cboAdj4816_2B0F.Tag = "&H2B0F"
        Me.cboAdj4816_2B10.Tag = "&H2B10"
        Me.cboAdj4816_2B11.Tag = "&H2B11"
        Me.cboAdj4816_2B12.Tag = "&H2B12"
        Me.cboAdj4816_2B13.Tag = "&H2B13"
        Me.cboAdj4816_2B14.Tag = "&H2B14"
        Me.cboAdj4816_2B15.Tag = "&H2B15"
        Me.cboAdj4816_2B16.Tag = "&H2B16"
        Me.cboAdj4816_2B17.Tag = "&H2B17"
        Me.cboAdj4816_2B18.Tag = "&H2B18"
        Me.cboAdj4816_2B19.Tag = "&H2B19"
        Me.cboAdj4816_2B1A.Tag = "&H2B1A"
        Me.cboAdj4816_2B1B.Tag = "&H2B1B"
        Me.cboAdj4816_2B1C.Tag = "&H2B1C"
        Me.cboAdj4816_2B1D.Tag = "&H2B1D"
        Me.cboAdj4816_2B1E.Tag = "&H2B1E"
        Me.cboAdj4816_2B1F.Tag = "&H2B1F"
        Me.cboAdj4816_2B20.Tag = "&H2B20"
        Me.cboAdj4816_2B21.Tag = "&H2B21"
        Me.cboAdj4816_2B22.Tag = "&H2B22"
        Me.cboAdj4816_2B23.Tag = "&H2B23"
        Me.cboAdj4816_2B24.Tag = "&H2B24"
        Me.cboAdj4816_2B25.Tag = "&H2B25"
        Me.cboAdj4816_2B26.Tag = "&H2B26"
        Me.cboAdj4816_2B27.Tag = "&H2B27"
        Me.cboAdj4816_2B28.Tag = "&H2B28"
        Me.cboAdj4816_2B29.Tag = "&H2B29"
        Me.cboAdj4816_2B2A.Tag = "&H2B2A"
        Me.cboAdj4816_2B2B.Tag = "&H2B2B"
        Me.cboAdj4816_2B2C.Tag = "&H2B2C"
        Me.cboAdj4816_2B2D.Tag = "&H2B2D"
        Me.cboAdj4816_2B2E.Tag = "&H2B2E"
        Me.cboAdj4816_2B2F.Tag = "&H2B2F"
        Me.cboAdj4816_2B32.Tag = "&H2B32"
        Me.cboAdj4816_2B30.Tag = "&H2B30"
        Me.cboAdj4816_2B31.Tag = "&H2B31"
        Me.cboAdj4816_2B9A.Tag = "&H2B9A"
        Me.cboAdj4816_2B67.Tag = "&H2B67"
        Me.cboAdj4816_2B9B.Tag = "&H2B9B"
        Me.cboAdj4816_2B95.Tag = "&H2B95"
        Me.cboAdj4816_2B94.Tag = "&H2B94"
        Me.cboAdj4816_2B71.Tag = "&H2B71"
        Me.cboAdj4816_2B93.Tag = "&H2B93"
        Me.cboAdj4816_2BA5.Tag = "&H2BA5"
        Me.cboAdj4816_2B92.Tag = "&H2B92"
        Me.cboAdj4816_2BA6.Tag = "&H2BA6"
        Me.cboAdj4816_2B91.Tag = "&H2B91"
        Me.cboAdj4816_2BA7.Tag = "&H2BA7"
        Me.cboAdj4816_2B90.Tag = "&H2B90"
        Me.cboAdj4816_2BA8.Tag = "&H2BA8"
        Me.cboAdj4816_2BCB.Tag = "&H2BCB"
        Me.cboAdj4816_2BA9.Tag = "&H2BA9"
        Me.cboAdj4816_2BCA.Tag = "&H2BCA"
        Me.cboAdj4816_2BAA.Tag = "&H2BAA"
        Me.cboAdj4816_2BC9.Tag = "&H2BC9"
        Me.cboAdj4816_2BAB.Tag = "&H2BAB"
        Me.cboAdj4816_2BC8.Tag = "&H2BC8"
        Me.cboAdj4816_2BAC.Tag = "&H2BAC"
        Me.cboAdj4816_2BC7.Tag = "&H2BC7"
        Me.cboAdj4816_2BAD.Tag = "&H2BAD"
        Me.cboAdj4816_2BC6.Tag = "&H2BC6"
        Me.cboAdj4816_2B72.Tag = "&H2B72"
        Me.cboAdj4816_2BC5.Tag = "&H2BC5"
        Me.cboAdj4816_2B73.Tag = "&H2B73"
        Me.cboAdj4816_2BC4.Tag = "&H2BC4"
        Me.cboAdj4816_2B74.Tag = "&H2B74"
        Me.cboAdj4816_2BC3.Tag = "&H2BC3"
        Me.cboAdj4816_2B75.Tag = "&H2B75"
        Me.cboAdj4816_2B8F.Tag = "&H2B8F"
        Me.cboAdj4816_2B76.Tag = "&H2B76"
        Me.cboAdj4816_2B77.Tag = "&H2B77"
        Me.cboAdj4816_2BC2.Tag = "&H2BC2"
        Me.cboAdj4816_2B78.Tag = "&H2B78"
        Me.cboAdj4816_2B79.Tag = "&H2B79"
        Me.cboAdj4816_2B8E.Tag = "&H2B8E"
        Me.cboAdj4816_2B7A.Tag = "&H2B7A"
        Me.cboAdj4816_2B8D.Tag = "&H2B8D"
        Me.cboAdj4816_2B8C.Tag = "&H2B8C"
        Me.cboAdj4816_2B8B.Tag = "&H2B8B"
        Me.cboAdj4816_2B8A.Tag = "&H2B8A"
        Me.cboAdj4816_2B89.Tag = "&H2B89"
        Me.cboAdj4816_2B88.Tag = "&H2B88"
        Me.cboAdj4816_2B87.Tag = "&H2B87"
        Me.cboAdj4816_2B86.Tag = "&H2B86"
        Me.cboAdj4816_2BC1.Tag = "&H2BC1"
        Me.cboAdj4816_2BC0.Tag = "&H2BC0"
        Me.cboAdj4816_2BBF.Tag = "&H2BBF"
        Me.cboAdj4816_2BAE.Tag = "&H2BAE"
        Me.cboAdj4816_2BBE.Tag = "&H2BBE"
        Me.cboAdj4816_2BBD.Tag = "&H2BBD"
        Me.cboAdj4816_2B7B.Tag = "&H2B7B"
        Me.cboAdj4816_2BBC.Tag = "&H2BBC"
        Me.cboAdj4816_2BAF.Tag = "&H2BAF"
        Me.cboAdj4816_2BBB.Tag = "&H2BBB"
        Me.cboAdj4816_2BB0.Tag = "&H2BB0"
        Me.cboAdj4816_2BBA.Tag = "&H2BBA"
        Me.cboAdj4816_2BB1.Tag = "&H2BB1"
        Me.cboAdj4816_2BB9.Tag = "&H2BB9"
        Me.cboAdj4816_2BB2.Tag = "&H2BB2"
        Me.cboAdj4816_2B85.Tag = "&H2B85"
        Me.cboAdj4816_2BB3.Tag = "&H2BB3"
        Me.cboAdj4816_2BB4.Tag = "&H2BB4"
        Me.cboAdj4816_2BB8.Tag = "&H2BB8"
        Me.cboAdj4816_2BB5.Tag = "&H2BB5"
        Me.cboAdj4816_2BB6.Tag = "&H2BB6"
        Me.cboAdj4816_2B84.Tag = "&H2B84"
        Me.cboAdj4816_2BB7.Tag = "&H2BB7"
        Me.cboAdj4816_2B83.Tag = "&H2B83"
        Me.cboAdj4816_2B7C.Tag = "&H2B7C"
        Me.cboAdj4816_2B82.Tag = "&H2B82"
        Me.cboAdj4816_2B7D.Tag = "&H2B7D"
        Me.cboAdj4816_2B81.Tag = "&H2B81"
        Me.cboAdj4816_2B7E.Tag = "&H2B7E"
        Me.cboAdj4816_2B80.Tag = "&H2B80"
        Me.cboAdj4816_2B7F.Tag = "&H2B7F"
        Me.cboAdj4816_2BFF.Tag = "&H2BFF"
        Me.cboAdj4816_2BFE.Tag = "&H2BFE"
        Me.cboAdj4816_2BFD.Tag = "&H2BFD"
        Me.cboAdj4816_2BFC.Tag = "&H2BFC"
        Me.cboAdj4816_2BFB.Tag = "&H2BFB"
        Me.cboAdj4816_2BFA.Tag = "&H2BFA"
        Me.cboAdj4816_2BF9.Tag = "&H2BF9"
        Me.cboAdj4816_2BF8.Tag = "&H2BF8"
        Me.cboAdj4816_2BF7.Tag = "&H2BF7"
        Me.cboAdj4816_2BF4.Tag = "&H2BF4"
        Me.cboAdj4816_2BF3.Tag = "&H2BF3"
        Me.cboAdj4816_2BF2.Tag = "&H2BF2"
        Me.cboAdj4816_2BF1.Tag = "&H2BF1"
        Me.cboAdj4816_2BF0.Tag = "&H2BF0"
        Me.cboAdj4816_2BEF.Tag = "&H2BEF"
        Me.cboAdj4816_2BEE.Tag = "&H2BEE"
        Me.cboAdj4816_2BED.Tag = "&H2BED"
        Me.cboAdj4816_2BEC.Tag = "&H2BEC"
        Me.cboAdj4816_2BF6.Tag = "&H2BF6"
        Me.cboAdj4816_2BEB.Tag = "&H2BEB"
        Me.cboAdj4816_2BEA.Tag = "&H2BEA"
        Me.cboAdj4816_2BF5.Tag = "&H2BF5"
        Me.cboAdj4816_2AEA.Tag = "&H2AEA"
        Me.cboAdj4816_2AF5.Tag = "&H2AF5"
        Me.cboAdj4816_0D5.Tag = "&H0D5"
        Me.cboAdj4816_0D4.Tag = "&H0D4"
        Me.cboAdj4816_0DD.Tag = "&H0DD"
        Me.cboAdj4816_0DC.Tag = "&H0DC"
        Me.cboAdj4816_0DB.Tag = "&H0DB"
        Me.cboAdj4816_0DA.Tag = "&H0DA"
        Me.cboAdj4816_0D7.Tag = "&H0D7"
        Me.cboAdj4816_0E0.Tag = "&H0E0"
        Me.cboAdj4816_0DF.Tag = "&H0DF"
        Me.cboAdj4816_0E4.Tag = "&H0E4"
        Me.cboAdj4816_0E3.Tag = "&H0E3"
        Me.cboAdj4816_0E2.Tag = "&H0E2"
        Me.cboAdj4816_0E1.Tag = "&H0E1"
        Me.cboAdj4816_0E8_L.Tag = "&H0E80"
        Me.cboAdj4816_0E7_L.Tag = "&H0E70"
        Me.cboAdj4816_0E6_L.Tag = "&H0E60"
        Me.cboAdj4816_0E5_L.Tag = "&H0E50"
        Me.cboAdj4816_0E8_H.Tag = "&H0E81"
        Me.cboAdj4816_0E7_H.Tag = "&H0E71"
        Me.cboAdj4816_0E6_H.Tag = "&H0E61"
        Me.cboAdj4816_0E5_H.Tag = "&H0E51"
        Me.cboAdj4819_AdjThresSql_5.Tag = "56705"
        Me.cboAdj4819_AdjThresSql_4.Tag = "56704"
        Me.cboAdj4819_AdjThresSql_0.Tag = "56700"
        Me.cboAdj4819_AdjThresSql_3.Tag = "56703"
        Me.cboAdj4819_AdjThresSql_1.Tag = "56701"
        Me.cboAdj4819_AdjThresSql_2.Tag = "56702"
        Me.cboAdj4819_AdKeySk4Long.Tag = "49411"
        Me.cboAdj4819_AdKeySk4Short.Tag = "49410"
        Me.cboCompanyIdSel.Tag = "56750"
        Me.cboAdj4816_EncKeySort.Tag = "56781"
        Me.cboAdj4819_TxPowerTotalAdjDat.Tag = "58101"
        Me.cboAdj4819_FreOffsetAdjDat.Tag = "58100"
        Me.cboAdj4819_PwrHigh_1.Tag = "55501"
        Me.cboAdj4819_PwrHigh_0.Tag = "55500"
        Me.cboAdj4819_PwrHigh_2.Tag = "55502"
        Me.cboAdj4819_PwrHigh_3.Tag = "55503"
        Me.cboAdj4819_PwrHigh_4.Tag = "55504"
        Me.cboAdj4819_PwrHigh_5.Tag = "55505"
        Me.cboAdj4819_PwrHigh_6.Tag = "55506"
        Me.cboAdj4819_PwrHigh_7.Tag = "55507"
        Me.cboAdj4819_PwrHigh_8.Tag = "55508"
        Me.cboAdj4819_PwrHigh_9.Tag = "55509"
        Me.cboAdj4819_PwrHigh_11.Tag = "55511"
        Me.cboAdj4819_PwrHigh_10.Tag = "55510"
        Me.cboAdj4819_PwrHigh_12.Tag = "55512"
        Me.cboAdj4819_PwrHigh_13.Tag = "55513"
        Me.cboAdj4819_PwrHigh_14.Tag = "55514"
        Me.cboAdj4819_PwrHigh_15.Tag = "55515"
        Me.cboAdj4819_PwrHigh_16.Tag = "55516"
        Me.cboAdj4819_PwrHigh_17.Tag = "55517"
        Me.cboAdj4819_PwrHigh_18.Tag = "55518"
        Me.cboAdj4819_PwrHigh_19.Tag = "55519"
        Me.cboAdj4819_PwrHigh_21.Tag = "55521"
        Me.cboAdj4819_PwrHigh_20.Tag = "55520"
        Me.cboAdj4819_PwrHigh_22.Tag = "55522"
        Me.cboAdj4819_PwrHigh_23.Tag = "55523"
        Me.cboAdj4819_PwrHigh_24.Tag = "55524"
        Me.cboAdj4819_PwrHigh_25.Tag = "55525"
        Me.cboAdj4819_PwrHigh_26.Tag = "55526"
        Me.cboAdj4819_PwrHigh_27.Tag = "55527"
        Me.cboAdj4819_PwrHigh_28.Tag = "55528"
        Me.cboAdj4819_PwrHigh_29.Tag = "55529"
        Me.cboAdj4819_PwrHigh_31.Tag = "55531"
        Me.cboAdj4819_PwrHigh_30.Tag = "55530"
        Me.cboAdj4819_PwrHigh_32.Tag = "55532"
        Me.cboAdj4819_PwrHigh_33.Tag = "55533"
        Me.cboAdj4819_PwrHigh_34.Tag = "55534"
        Me.cboAdj4819_PwrHigh_35.Tag = "55535"
        Me.cboAdj4819_PwrHigh_36.Tag = "55536"
        Me.cboAdj4819_PwrHigh_37.Tag = "55537"
        Me.cboAdj4819_PwrHigh_38.Tag = "55538"
        Me.cboAdj4819_PwrHigh_39.Tag = "55539"
        Me.cboAdj4819_PwrHigh_41.Tag = "55541"
        Me.cboAdj4819_PwrHigh_40.Tag = "55540"
        Me.cboAdj4819_PwrHigh_42.Tag = "55542"
        Me.cboAdj4819_PwrHigh_43.Tag = "55543"
        Me.cboAdj4819_PwrHigh_44.Tag = "55544"
        Me.cboAdj4819_PwrHigh_45.Tag = "55545"
        Me.cboAdj4819_PwrHigh_46.Tag = "55546"
        Me.cboAdj4819_PwrHigh_47.Tag = "55547"
        Me.cboAdj4819_PwrHigh_48.Tag = "55548"
        Me.cboAdj4819_PwrHigh_49.Tag = "55549"
        Me.cboAdj4819_PwrHigh_51.Tag = "55551"
        Me.cboAdj4819_PwrHigh_50.Tag = "55550"
        Me.cboAdj4819_PwrHigh_52.Tag = "55552"
        Me.cboAdj4819_PwrHigh_53.Tag = "55553"
        Me.cboAdj4819_PwrHigh_54.Tag = "55554"
        Me.cboAdj4819_PwrHigh_55.Tag = "55555"
        Me.cboAdj4819_PwrHigh_56.Tag = "55556"
        Me.cboAdj4819_PwrHigh_57.Tag = "55557"
        Me.cboAdj4819_PwrHigh_58.Tag = "55558"
        Me.cboAdj4819_PwrHigh_59.Tag = "55559"
        Me.cboAdj4819_PwrHigh_61.Tag = "55561"
        Me.cboAdj4819_PwrHigh_60.Tag = "55560"
        Me.cboAdj4819_PwrHigh_62.Tag = "55562"
        Me.cboAdj4819_PwrHigh_63.Tag = "55563"
        Me.cboAdj4819_PwrHigh_64.Tag = "55564"
        Me.cboAdj4819_PwrHigh_65.Tag = "55565"
        Me.cboAdj4819_PwrHigh_66.Tag = "55566"
        Me.cboAdj4819_PwrMid_61.Tag = "55661"
        Me.cboAdj4819_PwrMid_60.Tag = "55660"
        Me.cboAdj4819_PwrMid_62.Tag = "55662"
        Me.cboAdj4819_PwrMid_63.Tag = "55663"
        Me.cboAdj4819_PwrMid_64.Tag = "55664"
        Me.cboAdj4819_PwrMid_65.Tag = "55665"
        Me.cboAdj4819_PwrMid_66.Tag = "55666"
        Me.cboAdj4819_PwrMid_51.Tag = "55651"
        Me.cboAdj4819_PwrMid_50.Tag = "55650"
        Me.cboAdj4819_PwrMid_52.Tag = "55652"
        Me.cboAdj4819_PwrMid_53.Tag = "55653"
        Me.cboAdj4819_PwrMid_54.Tag = "55654"
        Me.cboAdj4819_PwrMid_55.Tag = "55655"
        Me.cboAdj4819_PwrMid_56.Tag = "55656"
        Me.cboAdj4819_PwrMid_57.Tag = "55657"
        Me.cboAdj4819_PwrMid_58.Tag = "55658"
        Me.cboAdj4819_PwrMid_59.Tag = "55659"
        Me.cboAdj4819_PwrMid_41.Tag = "55641"
        Me.cboAdj4819_PwrMid_40.Tag = "55640"
        Me.cboAdj4819_PwrMid_42.Tag = "55642"
        Me.cboAdj4819_PwrMid_43.Tag = "55643"
        Me.cboAdj4819_PwrMid_44.Tag = "55644"
        Me.cboAdj4819_PwrMid_45.Tag = "55645"
        Me.cboAdj4819_PwrMid_46.Tag = "55646"
        Me.cboAdj4819_PwrMid_47.Tag = "55647"
        Me.cboAdj4819_PwrMid_48.Tag = "55648"
        Me.cboAdj4819_PwrMid_49.Tag = "55649"
        Me.cboAdj4819_PwrMid_31.Tag = "55631"
        Me.cboAdj4819_PwrMid_30.Tag = "55630"
        Me.cboAdj4819_PwrMid_32.Tag = "55632"
        Me.cboAdj4819_PwrMid_33.Tag = "55633"
        Me.cboAdj4819_PwrMid_34.Tag = "55634"
        Me.cboAdj4819_PwrMid_35.Tag = "55635"
        Me.cboAdj4819_PwrMid_36.Tag = "55636"
        Me.cboAdj4819_PwrMid_37.Tag = "55637"
        Me.cboAdj4819_PwrMid_38.Tag = "55638"
        Me.cboAdj4819_PwrMid_39.Tag = "55639"
        Me.cboAdj4819_PwrMid_21.Tag = "55621"
        Me.cboAdj4819_PwrMid_20.Tag = "55620"
        Me.cboAdj4819_PwrMid_22.Tag = "55622"
        Me.cboAdj4819_PwrMid_23.Tag = "55623"
        Me.cboAdj4819_PwrMid_24.Tag = "55624"
        Me.cboAdj4819_PwrMid_25.Tag = "55625"
        Me.cboAdj4819_PwrMid_26.Tag = "55626"
        Me.cboAdj4819_PwrMid_27.Tag = "55627"
        Me.cboAdj4819_PwrMid_28.Tag = "55628"
        Me.cboAdj4819_PwrMid_29.Tag = "55629"
        Me.cboAdj4819_PwrMid_11.Tag = "55611"
        Me.cboAdj4819_PwrMid_10.Tag = "55610"
        Me.cboAdj4819_PwrMid_12.Tag = "55612"
        Me.cboAdj4819_PwrMid_13.Tag = "55613"
        Me.cboAdj4819_PwrMid_14.Tag = "55614"
        Me.cboAdj4819_PwrMid_15.Tag = "55615"
        Me.cboAdj4819_PwrMid_16.Tag = "55616"
        Me.cboAdj4819_PwrMid_17.Tag = "55617"
        Me.cboAdj4819_PwrMid_18.Tag = "55618"
        Me.cboAdj4819_PwrMid_19.Tag = "55619"
        Me.cboAdj4819_PwrMid_1.Tag = "55601"
        Me.cboAdj4819_PwrMid_0.Tag = "55600"
        Me.cboAdj4819_PwrMid_2.Tag = "55602"
        Me.cboAdj4819_PwrMid_3.Tag = "55603"
        Me.cboAdj4819_PwrMid_4.Tag = "55604"
        Me.cboAdj4819_PwrMid_5.Tag = "55605"
        Me.cboAdj4819_PwrMid_6.Tag = "55606"
        Me.cboAdj4819_PwrMid_7.Tag = "55607"
        Me.cboAdj4819_PwrMid_8.Tag = "55608"
        Me.cboAdj4819_PwrMid_9.Tag = "55609"
        Me.cboAdj4819_PwrLow_61.Tag = "55761"
        Me.cboAdj4819_PwrLow_60.Tag = "55760"
        Me.cboAdj4819_PwrLow_62.Tag = "55762"
        Me.cboAdj4819_PwrLow_63.Tag = "55763"
        Me.cboAdj4819_PwrLow_64.Tag = "55764"
        Me.cboAdj4819_PwrLow_65.Tag = "55765"
        Me.cboAdj4819_PwrLow_66.Tag = "55766"
        Me.cboAdj4819_PwrLow_51.Tag = "55751"
        Me.cboAdj4819_PwrLow_50.Tag = "55750"
        Me.cboAdj4819_PwrLow_52.Tag = "55752"
        Me.cboAdj4819_PwrLow_53.Tag = "55753"
        Me.cboAdj4819_PwrLow_54.Tag = "55754"
        Me.cboAdj4819_PwrLow_55.Tag = "55755"
        Me.cboAdj4819_PwrLow_56.Tag = "55756"
        Me.cboAdj4819_PwrLow_57.Tag = "55757"
        Me.cboAdj4819_PwrLow_58.Tag = "55758"
        Me.cboAdj4819_PwrLow_59.Tag = "55759"
        Me.cboAdj4819_PwrLow_41.Tag = "55741"
        Me.cboAdj4819_PwrLow_40.Tag = "55740"
        Me.cboAdj4819_PwrLow_42.Tag = "55742"
        Me.cboAdj4819_PwrLow_43.Tag = "55743"
        Me.cboAdj4819_PwrLow_44.Tag = "55744"
        Me.cboAdj4819_PwrLow_45.Tag = "55745"
        Me.cboAdj4819_PwrLow_46.Tag = "55746"
        Me.cboAdj4819_PwrLow_47.Tag = "55747"
        Me.cboAdj4819_PwrLow_48.Tag = "55748"
        Me.cboAdj4819_PwrLow_49.Tag = "55749"
        Me.cboAdj4819_PwrLow_31.Tag = "55731"
        Me.cboAdj4819_PwrLow_30.Tag = "55730"
        Me.cboAdj4819_PwrLow_32.Tag = "55732"
        Me.cboAdj4819_PwrLow_33.Tag = "55733"
        Me.cboAdj4819_PwrLow_34.Tag = "55734"
        Me.cboAdj4819_PwrLow_35.Tag = "55735"
        Me.cboAdj4819_PwrLow_36.Tag = "55736"
        Me.cboAdj4819_PwrLow_37.Tag = "55737"
        Me.cboAdj4819_PwrLow_38.Tag = "55738"
        Me.cboAdj4819_PwrLow_39.Tag = "55739"
        Me.cboAdj4819_PwrLow_21.Tag = "55721"
        Me.cboAdj4819_PwrLow_20.Tag = "55720"
        Me.cboAdj4819_PwrLow_22.Tag = "55722"
        Me.cboAdj4819_PwrLow_23.Tag = "55723"
        Me.cboAdj4819_PwrLow_24.Tag = "55724"
        Me.cboAdj4819_PwrLow_25.Tag = "55725"
        Me.cboAdj4819_PwrLow_26.Tag = "55726"
        Me.cboAdj4819_PwrLow_27.Tag = "55727"
        Me.cboAdj4819_PwrLow_28.Tag = "55728"
        Me.cboAdj4819_PwrLow_29.Tag = "55729"
        Me.cboAdj4819_PwrLow_11.Tag = "55711"
        Me.cboAdj4819_PwrLow_10.Tag = "55710"
        Me.cboAdj4819_PwrLow_12.Tag = "55712"
        Me.cboAdj4819_PwrLow_13.Tag = "55713"
        Me.cboAdj4819_PwrLow_14.Tag = "55714"
        Me.cboAdj4819_PwrLow_15.Tag = "55715"
        Me.cboAdj4819_PwrLow_16.Tag = "55716"
        Me.cboAdj4819_PwrLow_17.Tag = "55717"
        Me.cboAdj4819_PwrLow_18.Tag = "55718"
        Me.cboAdj4819_PwrLow_19.Tag = "55719"
        Me.cboAdj4819_PwrLow_1.Tag = "55701"
        Me.cboAdj4819_PwrLow_0.Tag = "55700"
        Me.cboAdj4819_PwrLow_2.Tag = "55702"
        Me.cboAdj4819_PwrLow_3.Tag = "55703"
        Me.cboAdj4819_PwrLow_4.Tag = "55704"
        Me.cboAdj4819_PwrLow_5.Tag = "55705"
        Me.cboAdj4819_PwrLow_6.Tag = "55706"
        Me.cboAdj4819_PwrLow_7.Tag = "55707"
        Me.cboAdj4819_PwrLow_8.Tag = "55708"
        Me.cboAdj4819_PwrLow_9.Tag = "55709"
        Me.cboAdj4819_AdjWideSql_66.Tag = "56566"
        Me.cboAdj4819_AdjWideSql_65.Tag = "56565"
        Me.cboAdj4819_AdjWideSql_64.Tag = "56564"
        Me.cboAdj4819_AdjWideSql_63.Tag = "56563"
        Me.cboAdj4819_AdjWideSql_62.Tag = "56562"
        Me.cboAdj4819_AdjWideSql_61.Tag = "56561"
        Me.cboAdj4819_AdjNarrSql_66.Tag = "56666"
        Me.cboAdj4819_AdjNarrSql_65.Tag = "56665"
        Me.cboAdj4819_AdjNarrSql_64.Tag = "56664"
        Me.cboAdj4819_AdjNarrSql_63.Tag = "56663"
        Me.cboAdj4819_AdjNarrSql_62.Tag = "56662"
        Me.cboAdj4819_AdjNarrSql_61.Tag = "56661"
        Me.cboAdj4819_AdjWideSql_60.Tag = "56560"
        Me.cboAdj4819_AdjNarrSql_60.Tag = "56660"
        Me.cboAdj4819_AdjWideSql_9.Tag = "56509"
        Me.cboAdj4819_AdjWideSql_8.Tag = "56508"
        Me.cboAdj4819_AdjWideSql_7.Tag = "56507"
        Me.cboAdj4819_AdjWideSql_6.Tag = "56506"
        Me.cboAdj4819_AdjWideSql_5.Tag = "56505"
        Me.cboAdj4819_AdjWideSql_4.Tag = "56504"
        Me.cboAdj4819_AdjWideSql_3.Tag = "56503"
        Me.cboAdj4819_AdjWideSql_2.Tag = "56502"
        Me.cboAdj4819_AdjWideSql_1.Tag = "56501"
        Me.cboAdj4819_AdjNarrSql_9.Tag = "56609"
        Me.cboAdj4819_AdjNarrSql_8.Tag = "56608"
        Me.cboAdj4819_AdjNarrSql_7.Tag = "56607"
        Me.cboAdj4819_AdjNarrSql_6.Tag = "56606"
        Me.cboAdj4819_AdjNarrSql_5.Tag = "56605"
        Me.cboAdj4819_AdjNarrSql_4.Tag = "56604"
        Me.cboAdj4819_AdjNarrSql_3.Tag = "56603"
        Me.cboAdj4819_AdjNarrSql_2.Tag = "56602"
        Me.cboAdj4819_AdjNarrSql_1.Tag = "56601"
        Me.cboAdj4819_AdjWideSql_0.Tag = "56500"
        Me.cboAdj4819_AdjNarrSql_0.Tag = "56600"
        Me.cboAdj4819_AdjWideSql_59.Tag = "56559"
        Me.cboAdj4819_AdjWideSql_58.Tag = "56558"
        Me.cboAdj4819_AdjWideSql_57.Tag = "56557"
        Me.cboAdj4819_AdjWideSql_56.Tag = "56556"
        Me.cboAdj4819_AdjWideSql_55.Tag = "56555"
        Me.cboAdj4819_AdjWideSql_54.Tag = "56554"
        Me.cboAdj4819_AdjWideSql_53.Tag = "56553"
        Me.cboAdj4819_AdjWideSql_52.Tag = "56552"
        Me.cboAdj4819_AdjWideSql_51.Tag = "56551"
        Me.cboAdj4819_AdjNarrSql_59.Tag = "56659"
        Me.cboAdj4819_AdjNarrSql_58.Tag = "56658"
        Me.cboAdj4819_AdjNarrSql_57.Tag = "56657"
        Me.cboAdj4819_AdjNarrSql_56.Tag = "56656"
        Me.cboAdj4819_AdjNarrSql_55.Tag = "56655"
        Me.cboAdj4819_AdjNarrSql_54.Tag = "56654"
        Me.cboAdj4819_AdjNarrSql_53.Tag = "56653"
        Me.cboAdj4819_AdjNarrSql_52.Tag = "56652"
        Me.cboAdj4819_AdjNarrSql_51.Tag = "56651"
        Me.cboAdj4819_AdjWideSql_50.Tag = "56550"
        Me.cboAdj4819_AdjNarrSql_50.Tag = "56650"
        Me.cboAdj4819_AdjWideSql_49.Tag = "56549"
        Me.cboAdj4819_AdjWideSql_48.Tag = "56548"
        Me.cboAdj4819_AdjWideSql_47.Tag = "56547"
        Me.cboAdj4819_AdjWideSql_46.Tag = "56546"
        Me.cboAdj4819_AdjWideSql_45.Tag = "56545"
        Me.cboAdj4819_AdjWideSql_44.Tag = "56544"
        Me.cboAdj4819_AdjWideSql_43.Tag = "56543"
        Me.cboAdj4819_AdjWideSql_42.Tag = "56542"
        Me.cboAdj4819_AdjWideSql_41.Tag = "56541"
        Me.cboAdj4819_AdjNarrSql_49.Tag = "56649"
        Me.cboAdj4819_AdjNarrSql_48.Tag = "56648"
        Me.cboAdj4819_AdjNarrSql_47.Tag = "56647"
        Me.cboAdj4819_AdjNarrSql_46.Tag = "56646"
        Me.cboAdj4819_AdjNarrSql_45.Tag = "56645"
        Me.cboAdj4819_AdjNarrSql_44.Tag = "56644"
        Me.cboAdj4819_AdjNarrSql_43.Tag = "56643"
        Me.cboAdj4819_AdjNarrSql_42.Tag = "56642"
        Me.cboAdj4819_AdjNarrSql_41.Tag = "56641"
        Me.cboAdj4819_AdjWideSql_40.Tag = "56540"
        Me.cboAdj4819_AdjNarrSql_40.Tag = "56640"
        Me.cboAdj4819_AdjWideSql_39.Tag = "56539"
        Me.cboAdj4819_AdjWideSql_38.Tag = "56538"
        Me.cboAdj4819_AdjWideSql_37.Tag = "56537"
        Me.cboAdj4819_AdjWideSql_36.Tag = "56536"
        Me.cboAdj4819_AdjWideSql_35.Tag = "56535"
        Me.cboAdj4819_AdjWideSql_34.Tag = "56534"
        Me.cboAdj4819_AdjWideSql_33.Tag = "56533"
        Me.cboAdj4819_AdjWideSql_32.Tag = "56532"
        Me.cboAdj4819_AdjWideSql_31.Tag = "56531"
        Me.cboAdj4819_AdjNarrSql_39.Tag = "56639"
        Me.cboAdj4819_AdjNarrSql_38.Tag = "56638"
        Me.cboAdj4819_AdjNarrSql_37.Tag = "56637"
        Me.cboAdj4819_AdjNarrSql_36.Tag = "56636"
        Me.cboAdj4819_AdjNarrSql_35.Tag = "56635"
        Me.cboAdj4819_AdjNarrSql_34.Tag = "56634"
        Me.cboAdj4819_AdjNarrSql_33.Tag = "56633"
        Me.cboAdj4819_AdjNarrSql_32.Tag = "56632"
        Me.cboAdj4819_AdjNarrSql_31.Tag = "56631"
        Me.cboAdj4819_AdjWideSql_30.Tag = "56530"
        Me.cboAdj4819_AdjNarrSql_30.Tag = "56630"
        Me.cboAdj4819_AdjWideSql_29.Tag = "56529"
        Me.cboAdj4819_AdjWideSql_28.Tag = "56528"
        Me.cboAdj4819_AdjWideSql_27.Tag = "56527"
        Me.cboAdj4819_AdjWideSql_26.Tag = "56526"
        Me.cboAdj4819_AdjWideSql_25.Tag = "56525"
        Me.cboAdj4819_AdjWideSql_24.Tag = "56524"
        Me.cboAdj4819_AdjWideSql_23.Tag = "56523"
        Me.cboAdj4819_AdjWideSql_22.Tag = "56522"
        Me.cboAdj4819_AdjWideSql_21.Tag = "56521"
        Me.cboAdj4819_AdjNarrSql_29.Tag = "56629"
        Me.cboAdj4819_AdjNarrSql_28.Tag = "56628"
        Me.cboAdj4819_AdjNarrSql_27.Tag = "56627"
        Me.cboAdj4819_AdjNarrSql_26.Tag = "56626"
        Me.cboAdj4819_AdjNarrSql_25.Tag = "56625"
        Me.cboAdj4819_AdjNarrSql_24.Tag = "56624"
        Me.cboAdj4819_AdjNarrSql_23.Tag = "56623"
        Me.cboAdj4819_AdjNarrSql_22.Tag = "56622"
        Me.cboAdj4819_AdjNarrSql_21.Tag = "56621"
        Me.cboAdj4819_AdjWideSql_20.Tag = "56520"
        Me.cboAdj4819_AdjNarrSql_20.Tag = "56620"
        Me.cboAdj4819_AdjWideSql_19.Tag = "56519"
        Me.cboAdj4819_AdjWideSql_18.Tag = "56518"
        Me.cboAdj4819_AdjWideSql_17.Tag = "56517"
        Me.cboAdj4819_AdjWideSql_16.Tag = "56516"
        Me.cboAdj4819_AdjWideSql_15.Tag = "56515"
        Me.cboAdj4819_AdjWideSql_14.Tag = "56514"
        Me.cboAdj4819_AdjWideSql_13.Tag = "56513"
        Me.cboAdj4819_AdjWideSql_12.Tag = "56512"
        Me.cboAdj4819_AdjWideSql_11.Tag = "56511"
        Me.cboAdj4819_AdjNarrSql_19.Tag = "56619"
        Me.cboAdj4819_AdjNarrSql_18.Tag = "56618"
        Me.cboAdj4819_AdjNarrSql_17.Tag = "56617"
        Me.cboAdj4819_AdjNarrSql_16.Tag = "56616"
        Me.cboAdj4819_AdjNarrSql_15.Tag = "56615"
        Me.cboAdj4819_AdjNarrSql_14.Tag = "56614"
        Me.cboAdj4819_AdjNarrSql_13.Tag = "56613"
        Me.cboAdj4819_AdjNarrSql_12.Tag = "56612"
        Me.cboAdj4819_AdjNarrSql_11.Tag = "56611"
        Me.cboAdj4819_AdjWideSql_10.Tag = "56510"
        Me.cboAdj4819_AdjNarrSql_10.Tag = "56610"
        Me.cboAdj4819_PwrAllSet_2.Tag = "55802"
        Me.cboAdj4819_PwrAllSet_5.Tag = "55805"
        Me.cboAdj4819_PwrAllSet_8.Tag = "55808"
        Me.cboAdj4819_SqlAllSet_3.Tag = "56713"
        Me.cboAdj4819_SqlAllSet_2.Tag = "56712"
        Me.cboAdj4819_AdjVox_0.Tag = "56800"
        Me.cboAdj4819_AdjVox_1.Tag = "56801"
        Me.cboAdj4819_AdjVox_2.Tag = "56802"
        Me.cboAdj4819_AdjVox_3.Tag = "56803"
        Me.cboAdj4819_AdjVox_4.Tag = "56804"
        Me.cboAdj4819_AdjVox_5.Tag = "56805"
        Me.cboAdj4819_AdjVox_7.Tag = "56807"
        Me.cboAdj4819_AdjVox_8.Tag = "56808"
        Me.cboAdj4819_AdjVox_9.Tag = "56809"
        Me.cboAdj4819_AdjVox_10.Tag = "56810"
        Me.cboAdj4819_AdjVox_6.Tag = "56806"
        Me.cboAdj4819_RxResp_3000Hz.Tag = "56856"
        Me.cboAdj4819_RxResp_300Hz.Tag = "56855"
        Me.cboAdj4819_TxResp_3000Hz.Tag = "56854"
        Me.cboAdj4819_TxResp_300Hz.Tag = "56853"
        Me.cboAdj4819_VolLevel5_4819.Tag = "56816"
        Me.cboAdj4819_Wide_Compand.Tag = "56848"
        Me.cboAdj4819_VolLevel1_4819.Tag = "56812"
        Me.cboAdj4819_Narr_Compand.Tag = "56852"
        Me.cboAdj4819_VolLevel2_4819.Tag = "56813"
        Me.cboAdj4819_VolLevel3_4819.Tag = "56814"
        Me.cboAdj4819_VolLevel4_4819.Tag = "56815"
        Me.cboAdj4819_RxVol_Narrow_Gain1.Tag = "56849"
        Me.cboAdj4819_RxVol_Narrow_Gain2.Tag = "56850"
        Me.cboAdj4819_RxVol_Narrow_Dac12.Tag = "56851"
        Me.cboAdj4819_VolLevel0_4819.Tag = "56811"
        Me.cboAdj4819_RxVol_Wide_Dac12.Tag = "56847"
        Me.cboAdj4819_RxVol_Wide_Gain2.Tag = "56846"
        Me.cboAdj4819_RxVol_Wide_Gain1.Tag = "56845"
        Me.cboAdj4819_ModuSens_Coarse.Tag = "56841"
        Me.cboAdj4819_CtcssDev.Tag = "56844"
        Me.cboAdj4819_ModuSens_Fine.Tag = "56842"
        Me.cboAdj4819_DcsDev.Tag = "56843"
        Me.cboAdj4819_MicSens.Tag = "56840"
        Me.cboAdj4819_WideSql_0.Tag = "57500"
        Me.cboAdj4819_NarrSql_0.Tag = "57600"
        Me.cboAdj4819_WideSql_10.Tag = "57510"
        Me.cboAdj4819_WideSql_9.Tag = "57509"
        Me.cboAdj4819_WideSql_8.Tag = "57508"
        Me.cboAdj4819_WideSql_7.Tag = "57507"
        Me.cboAdj4819_WideSql_6.Tag = "57506"
        Me.cboAdj4819_WideSql_5.Tag = "57505"
        Me.cboAdj4819_WideSql_4.Tag = "57504"
        Me.cboAdj4819_WideSql_3.Tag = "57503"
        Me.cboAdj4819_WideSql_2.Tag = "57502"
        Me.cboAdj4819_NarrSql_10.Tag = "57610"
        Me.cboAdj4819_NarrSql_9.Tag = "57609"
        Me.cboAdj4819_NarrSql_8.Tag = "57608"
        Me.cboAdj4819_NarrSql_7.Tag = "57607"
        Me.cboAdj4819_NarrSql_6.Tag = "57606"
        Me.cboAdj4819_NarrSql_5.Tag = "57605"
        Me.cboAdj4819_NarrSql_4.Tag = "57604"
        Me.cboAdj4819_NarrSql_3.Tag = "57603"
        Me.cboAdj4819_NarrSql_2.Tag = "57602"
        Me.cboAdj4819_WideSql_1.Tag = "57501"
        Me.cboAdj4819_NarrSql_1.Tag = "57601"
        Me.cboAdj4819_EndToneDev.Tag = "56857"
        Me.cboAdj4819_RxTune_60.Tag = "59060"
        Me.cboAdj4819_RxTune_9.Tag = "59009"
        Me.cboAdj4819_RxTune_8.Tag = "59008"
        Me.cboAdj4819_RxTune_7.Tag = "59007"
        Me.cboAdj4819_RxTune_6.Tag = "59006"
        Me.cboAdj4819_RxTune_5.Tag = "59005"
        Me.cboAdj4819_RxTune_4.Tag = "59004"
        Me.cboAdj4819_RxTune_3.Tag = "59003"
        Me.cboAdj4819_RxTune_2.Tag = "59002"
        Me.cboAdj4819_RxTune_1.Tag = "59001"
        Me.cboAdj4819_RxTune_0.Tag = "59000"
        Me.cboAdj4819_RxTune_59.Tag = "59059"
        Me.cboAdj4819_RxTune_58.Tag = "59058"
        Me.cboAdj4819_RxTune_57.Tag = "59057"
        Me.cboAdj4819_RxTune_56.Tag = "59056"
        Me.cboAdj4819_RxTune_55.Tag = "59055"
        Me.cboAdj4819_RxTune_54.Tag = "59054"
        Me.cboAdj4819_RxTune_53.Tag = "59053"
        Me.cboAdj4819_RxTune_52.Tag = "59052"
        Me.cboAdj4819_RxTune_51.Tag = "59051"
        Me.cboAdj4819_RxTune_50.Tag = "59050"
        Me.cboAdj4819_RxTune_49.Tag = "59049"
        Me.cboAdj4819_RxTune_48.Tag = "59048"
        Me.cboAdj4819_RxTune_47.Tag = "59047"
        Me.cboAdj4819_RxTune_46.Tag = "59046"
        Me.cboAdj4819_RxTune_45.Tag = "59045"
        Me.cboAdj4819_RxTune_44.Tag = "59044"
        Me.cboAdj4819_RxTune_43.Tag = "59043"
        Me.cboAdj4819_RxTune_42.Tag = "59042"
        Me.cboAdj4819_RxTune_41.Tag = "59041"
        Me.cboAdj4819_RxTune_40.Tag = "59040"
        Me.cboAdj4819_RxTune_39.Tag = "59039"
        Me.cboAdj4819_RxTune_38.Tag = "59038"
        Me.cboAdj4819_RxTune_37.Tag = "59037"
        Me.cboAdj4819_RxTune_36.Tag = "59036"
        Me.cboAdj4819_RxTune_35.Tag = "59035"
        Me.cboAdj4819_RxTune_34.Tag = "59034"
        Me.cboAdj4819_RxTune_33.Tag = "59033"
        Me.cboAdj4819_RxTune_32.Tag = "59032"
        Me.cboAdj4819_RxTune_31.Tag = "59031"
        Me.cboAdj4819_RxTune_30.Tag = "59030"
        Me.cboAdj4819_RxTune_29.Tag = "59029"
        Me.cboAdj4819_RxTune_28.Tag = "59028"
        Me.cboAdj4819_RxTune_27.Tag = "59027"
        Me.cboAdj4819_RxTune_26.Tag = "59026"
        Me.cboAdj4819_RxTune_25.Tag = "59025"
        Me.cboAdj4819_RxTune_24.Tag = "59024"
        Me.cboAdj4819_RxTune_23.Tag = "59023"
        Me.cboAdj4819_RxTune_22.Tag = "59022"
        Me.cboAdj4819_RxTune_21.Tag = "59021"
        Me.cboAdj4819_RxTune_20.Tag = "59020"
        Me.cboAdj4819_RxTune_19.Tag = "59019"
        Me.cboAdj4819_RxTune_18.Tag = "59018"
        Me.cboAdj4819_RxTune_17.Tag = "59017"
        Me.cboAdj4819_RxTune_16.Tag = "59016"
        Me.cboAdj4819_RxTune_15.Tag = "59015"
        Me.cboAdj4819_RxTune_14.Tag = "59014"
        Me.cboAdj4819_RxTune_13.Tag = "59013"
        Me.cboAdj4819_RxTune_12.Tag = "59012"
        Me.cboAdj4819_RxTune_11.Tag = "59011"
        Me.cboAdj4819_RxTune_10.Tag = "59010"
        Me.cboAdj4819_BkLigBright_0.Tag = "49350"
        Me.cboAdj4819_BkLigBright_1.Tag = "49351"
        Me.cboAdj4819_BkLigBright_2.Tag = "49352"
        Me.cboAdj4819_BkLigBright_3.Tag = "49353"
        Me.cboAdj4819_BkLigBright_4.Tag = "49354"
        Me.cboAdj4819_BkLigBright_7.Tag = "49357"
        Me.cboAdj4819_BkLigBright_8.Tag = "49358"
        Me.cboAdj4819_BkLigBright_9.Tag = "49359"
        Me.cboAdj4819_BkLigBright_5.Tag = "49355"
        Me.cboAdj4819_BkLigBright_6.Tag = "49356"
        Me.cboAdj4819_ChTotalCnt.Tag = "49400"
        Me.cboAdj4819_AdKeyPwrOnLong.Tag = "49421"
        Me.cboAdj4819_AdKeyPwrOnShort.Tag = "49420"
        Me.cboAdj4819_AdKeySk8Long.Tag = "49419"
        Me.cboAdj4819_AdKeySk8Short.Tag = "49418"
        Me.cboAdj4819_AdKeySk7Long.Tag = "49417"
        Me.cboAdj4819_AdKeySk7Short.Tag = "49416"
        Me.cboAdj4819_AdKeySk6Long.Tag = "49415"
        Me.cboAdj4819_AdKeySk6Short.Tag = "49414"
        Me.cboAdj4819_AdKeySk5Long.Tag = "49413"
        Me.cboAdj4819_AdKeySk5Short.Tag = "49412"
        Me.cboAdj4819_RxVol_Narrow_Dac12_DeNoise.Tag = "57002"
        Me.cboAdj4819_RxVol_Wide_Dac12_DeNoise.Tag = "57001"
        Me.cboAdj4819_MicSens_DeNoise.Tag = "57000"
        Me.cboAdj4816_DeNoiseModuStatus.Tag = "56780"
        Me.cboAdj4816_OnLineAdj_46.Tag = "60046"
        Me.cboAdj4816_OnLineAdj_47.Tag = "60047"
        Me.cboAdj4816_OnLineAdj_44.Tag = "60044"
        Me.cboAdj4816_OnLineAdj_45.Tag = "60045"
        Me.cboAdj4816_OnLineAdj_42.Tag = "60042"
        Me.cboAdj4816_OnLineAdj_43.Tag = "60043"
        Me.cboAdj4816_OnLineAdj_40.Tag = "60040"
        Me.cboAdj4816_OnLineAdj_41.Tag = "60041"
        Me.cboAdj4816_OnLineAdj_26.Tag = "60026"
        Me.cboAdj4816_OnLineAdj_27.Tag = "60027"
        Me.cboAdj4816_OnLineAdj_24.Tag = "60024"
        Me.cboAdj4816_OnLineAdj_25.Tag = "60025"
        Me.cboAdj4816_OnLineAdj_22.Tag = "60022"
        Me.cboAdj4816_OnLineAdj_23.Tag = "60023"
        Me.cboAdj4816_OnLineAdj_20.Tag = "60020"
        Me.cboAdj4816_OnLineAdj_21.Tag = "60021"
        Me.cboAdj4816_OnLineAdj_6.Tag = "60006"
        Me.cboAdj4816_OnLineAdj_7.Tag = "60007"
        Me.cboAdj4816_OnLineAdj_4.Tag = "60004"
        Me.cboAdj4816_OnLineAdj_5.Tag = "60005"
        Me.cboAdj4816_OnLineAdj_2.Tag = "60002"
        Me.cboAdj4816_OnLineAdj_3.Tag = "60003"
        Me.cboAdj4816_OnLineAdj_0.Tag = "60000"
        Me.cboAdj4816_OnLineAdj_1.Tag = "60001"
        Me.cboAdj4816_OnLineAdj_NowAdj.Tag = "60100"
        Me.cboAdj4819_ShowRange_1.Tag = "55811"
        Me.cboAdj4819_ShowRange_0.Tag = "55810"
        Me.cboAdj4819_ShowRange_3.Tag = "55813"
        Me.cboAdj4819_ShowRange_2.Tag = "55812"
        Me.cboAdj4819_ShowRange_5.Tag = "55815"
        Me.cboAdj4819_ShowRange_4.Tag = "55814"
        Me.cboAdj4819_ShowRange_7.Tag = "55817"
        Me.cboAdj4819_ShowRange_6.Tag = "55816"
        Me.cboAdj4819_ShowRange_11.Tag = "55821"
        Me.cboAdj4819_ShowRange_10.Tag = "55820"
        Me.cboAdj4819_ShowRange_13.Tag = "55823"
        Me.cboAdj4819_ShowRange_12.Tag = "55822"
        Me.cboAdj4819_ShowRange_15.Tag = "55825"
        Me.cboAdj4819_ShowRange_14.Tag = "55824"
        Me.cboAdj4819_ShowRange_17.Tag = "55827"
        Me.cboAdj4819_ShowRange_16.Tag = "55826"
        Me.cboAdj4819_RxSense_LnaGain.Tag = "60200"
        Me.cboAdj4819_RxSense_MixGain.Tag = "60201"
        Me.cboAdj4819_RxSense_PgaGain.Tag = "60202"
        Me.btnAdj4819_RxTuneAllSet.Tag = "56799"
        Me.btnAdj4819_RxSense_DefSet.Tag = "56709"
        Me.btnAdj4819_PwrAllSet_0.Tag = "55800"
        Me.btnAdj4819_PwrAllSet_1.Tag = "55801"
        Me.btnAdj4819_PwrAllSet_2.Tag = "55802"
        Me.btnAdj4819_SqlAllSet_0.Tag = "56700"
        Me.btnAdj4819_SqlAllSet_1.Tag = "56701"
        Me.btnAdj4819_SqlAllSet_2.Tag = "56702"
        Me.btnAdj4819_SqlAllSet_3.Tag = "56703"
        Me.btnAdj4819_SqlAllSet_4.Tag = "56704"
        Me.btnAdj4819_SqlAllSet_5.Tag = "56705"
        Me.btnAdj4819_SqlAllSet_6.Tag = "56706"
        Me.btnAdj4819_SqlAllSet_7.Tag = "56707"
        Me.btnAdj4819_SqlAllSet_8.Tag = "56708"
        Me.radAdj4819_BatCfg_0.Tag = "58600"
        Me.radAdj4819_BatCfg_16.Tag = "58616"
        Me.radAdj4819_BatCfg_17.Tag = "58617"
        Me.radAdj4819_BatCfg_18.Tag = "58618"
        Me.radAdj4819_BatCfg_19.Tag = "58619"
        Me.radAdj4819_BatCfg_20.Tag = "58620"
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1280, 800)
        Me.Name = "frmAdj4816"
        Me.Text = "frmAdj4816"
        Me.ResumeLayout(False)
    End Sub

    ' Places the controls of one area row by row, six to a row, and returns the y below them.
    ' A name ending in _n gives the Tag n; texts show the control name.
    Private Function AdjLayOutGrid(ByVal host As System.Windows.Forms.Control, ByVal ctls() As System.Windows.Forms.Control) As Integer
        Dim i As Integer
        Dim j As Integer
        Dim ctl As System.Windows.Forms.Control
        Dim strSuffix As String
        For i = 0 To ctls.Length - 1
            ctl = ctls(i)
            ctl.Location = New System.Drawing.Point(8 + (i Mod 6) * 170, 8 + (i \ 6) * 28)
            ctl.Size = New System.Drawing.Size(160, 22)
            strSuffix = Mid(ctl.Name, InStrRev(ctl.Name, "_") + 1)
            If InStr(ctl.Name, "_") > 0 And IsNumeric(strSuffix) Then
                ctl.Tag = strSuffix
            End If
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                CType(ctl, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                If ctl IsNot Me.cboAdj4816_OnLineAdj_NowAdj Then
                    For j = 0 To 255
                        CType(ctl, System.Windows.Forms.ComboBox).Items.Add(CStr(j))
                    Next
                End If
            ElseIf Not (TypeOf ctl Is System.Windows.Forms.TextBox Or TypeOf ctl Is System.Windows.Forms.PictureBox) Then
                ctl.Text = ctl.Name
            End If
            host.Controls.Add(ctl)
        Next
        Return 8 + ((ctls.Length + 5) \ 6) * 28
    End Function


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
