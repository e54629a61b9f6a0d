Partial Class FillOptionsForm
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Oformula As System.Windows.Forms.RadioButton
    Public WithEvents OValue As System.Windows.Forms.RadioButton
    Public WithEvents FillModeThree As System.Windows.Forms.RadioButton
    Public WithEvents FillModeTwo As System.Windows.Forms.RadioButton
    Public WithEvents FillModeOne As System.Windows.Forms.RadioButton
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cBlankCell As System.Windows.Forms.CheckBox
    Friend WithEvents KjCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents QmCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FirstNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HmCheck As System.Windows.Forms.CheckBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents SecondNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OnlyFormula As System.Windows.Forms.CheckBox
End Class
