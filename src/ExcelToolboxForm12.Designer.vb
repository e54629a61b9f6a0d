Partial Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    Public WithEvents FirstModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TargetPathBox As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents DelimiterCommaRadio As System.Windows.Forms.RadioButton
    Public WithEvents AltDelimiterRadio As System.Windows.Forms.RadioButton
    Public WithEvents DelimiterTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents SortAscendingRadio As System.Windows.Forms.RadioButton
    Public WithEvents SortDescendingRadio As System.Windows.Forms.RadioButton
    Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Public WithEvents FilterPatternBox As System.Windows.Forms.TextBox
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents SecondModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Achk As System.Windows.Forms.CheckBox
    Public WithEvents ApplyToAllRadio As System.Windows.Forms.RadioButton
    Public WithEvents ApplyToSelectionRadio As System.Windows.Forms.RadioButton
    Public WithEvents SheetNameBox As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Option3 As System.Windows.Forms.RadioButton
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
End Class
