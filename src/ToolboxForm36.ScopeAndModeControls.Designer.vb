Partial Class ToolboxForm36
    Inherits System.Windows.Forms.Form

    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents FwOption3 As System.Windows.Forms.RadioButton
    Public WithEvents FwOption2 As System.Windows.Forms.RadioButton
    Public WithEvents FwOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents ModeOneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ModeTwoSecondSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ModeTwoFirstSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModeTwoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ModeFourSecondSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ModeFourFirstSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModeFourRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ModeFiveSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModeFiveRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ModeSixSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModeSixTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModeFiveTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ModeSixRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ModeSevenTextBox As System.Windows.Forms.TextBox
End Class
