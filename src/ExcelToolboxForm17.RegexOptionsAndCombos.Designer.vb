Partial Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form

    Friend WithEvents ZZ_TestTool As System.Windows.Forms.LinkLabel
    Friend WithEvents multiLineCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents ignoreCaseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FgfCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FgfCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents QcRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HqRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents R1SxCombo As System.Windows.Forms.ComboBox
    Friend WithEvents YsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ZZ_CYcom As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents YccfCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents R3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents R2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
End Class
