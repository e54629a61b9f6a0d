Partial Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents FormatOption3 As System.Windows.Forms.RadioButton
    Public WithEvents FormatOption2 As System.Windows.Forms.RadioButton
    Public WithEvents FormatOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents ModeOption3 As System.Windows.Forms.RadioButton
    Public WithEvents ModeOption2 As System.Windows.Forms.RadioButton
    Public WithEvents ModeOption0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ModeOption5 As System.Windows.Forms.RadioButton
    Public WithEvents ModeOption4 As System.Windows.Forms.RadioButton
    Public WithEvents ModeOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents PrimaryRadio As System.Windows.Forms.RadioButton
    Public WithEvents SecondaryRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnCountInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents HasSheetName As System.Windows.Forms.CheckBox
    Friend WithEvents HasFNname As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents PositionOption1 As System.Windows.Forms.RadioButton
    Public WithEvents PositionOption5 As System.Windows.Forms.RadioButton
    Public WithEvents PositionOption4 As System.Windows.Forms.RadioButton
    Public WithEvents PositionOption3 As System.Windows.Forms.RadioButton
    Public WithEvents PositionOption2 As System.Windows.Forms.RadioButton
    Public WithEvents PositionOption0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
End Class
