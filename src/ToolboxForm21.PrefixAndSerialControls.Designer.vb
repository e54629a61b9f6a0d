Partial Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Picture2 As System.Windows.Forms.Panel
    Public WithEvents PrefixTextBox As System.Windows.Forms.TextBox
    Public WithEvents PrefixRadio As System.Windows.Forms.RadioButton
    Public WithEvents SuffixRadio As System.Windows.Forms.RadioButton
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents ReplaceTextBox As System.Windows.Forms.TextBox
    Public WithEvents ReplaceRadio As System.Windows.Forms.RadioButton
    Public WithEvents KeepOriginalRadio As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Achk As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents SerialStartRadio As System.Windows.Forms.RadioButton
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents SerialEndRadio As System.Windows.Forms.RadioButton
    Public WithEvents SerialTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents StartNumberTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RenameTabControl As System.Windows.Forms.TabControl
    Friend WithEvents 按所选文件改名 As System.Windows.Forms.TabPage
    Friend WithEvents 按所选文件夹改名 As System.Windows.Forms.TabPage
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ExecuteButton As System.Windows.Forms.Button
    Friend WithEvents ApplyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApplyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
