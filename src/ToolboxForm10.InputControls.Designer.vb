Partial Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TsLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HlycCheckBox As System.Windows.Forms.CheckBox
End Class
