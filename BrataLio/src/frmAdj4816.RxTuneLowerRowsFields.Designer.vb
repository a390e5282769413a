Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets any method of this partial class bind to these controls with a Handles
    ''' clause. Assigning another control to a field moves those bindings to it, and setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents cboAdj4819_RxTune_35 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label461 As System.Windows.Forms.Label
    Friend WithEvents Label462 As System.Windows.Forms.Label
    Friend WithEvents Label463 As System.Windows.Forms.Label
    Friend WithEvents Label464 As System.Windows.Forms.Label
    Friend WithEvents Label465 As System.Windows.Forms.Label
    Friend WithEvents Label466 As System.Windows.Forms.Label
    Friend WithEvents Label467 As System.Windows.Forms.Label
    Friend WithEvents Label468 As System.Windows.Forms.Label
    Friend WithEvents Label469 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxTune_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label470 As System.Windows.Forms.Label
    Friend WithEvents Label473 As System.Windows.Forms.Label
    Friend WithEvents Label474 As System.Windows.Forms.Label
    Friend WithEvents Label475 As System.Windows.Forms.Label
    Friend WithEvents Label476 As System.Windows.Forms.Label
    Friend WithEvents Label477 As System.Windows.Forms.Label
    Friend WithEvents Label478 As System.Windows.Forms.Label
    Friend WithEvents Label479 As System.Windows.Forms.Label
    Friend WithEvents Label480 As System.Windows.Forms.Label
    Friend WithEvents Label481 As System.Windows.Forms.Label
    Friend WithEvents cboAdj4819_RxTune_19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdj4819_RxTune_10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label482 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Handles clauses on this button and the combo below are bound through these fields the same
    ''' way, so they must be created before their events can be handled.
    ''' </summary>
    Friend WithEvents btnAdj4819_SqlAllSet_8 As System.Windows.Forms.Button
    Friend WithEvents cboAdj4819_BkLigBright_0 As System.Windows.Forms.ComboBox
End Class
