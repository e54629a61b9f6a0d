Imports System.Windows.Forms
Partial Public Class ExcelToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents DRTP_MIDDLE As System.Windows.Forms.RadioButton
    Friend WithEvents DRTP_LEFT As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FeatureCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents tLeftRightBlank As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tUpDownBlank As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SecondaryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents bClearML As System.Windows.Forms.Button
    Friend WithEvents ModeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TertiaryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
End Class
