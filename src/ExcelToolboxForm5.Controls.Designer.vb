Partial Class ExcelToolboxForm5
    Inherits System.Windows.Forms.Form

    Friend WithEvents CG_EXIT As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainColumnsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CG_HELP As System.Windows.Forms.Button
    Friend WithEvents KeepHighlightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HeaderRowsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HighlightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AltHighlightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AltKeepCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AltColumnsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents AltRowsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AltSelectButton As System.Windows.Forms.Button
    Friend WithEvents Z_EXIT As System.Windows.Forms.Button
    Friend WithEvents AltOkButton As System.Windows.Forms.Button
    Friend WithEvents Z_HELP As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
End Class
