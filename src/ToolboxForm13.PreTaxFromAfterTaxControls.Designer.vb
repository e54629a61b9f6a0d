Partial Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NewText1 As System.Windows.Forms.TextBox
    Friend WithEvents newLabel1 As System.Windows.Forms.Label
    Friend WithEvents NewOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents NewOption2 As System.Windows.Forms.RadioButton
    Friend WithEvents NewOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents NewButton1 As System.Windows.Forms.Button
    Friend WithEvents NewLabel3 As System.Windows.Forms.Label
    Friend WithEvents NewJS As System.Windows.Forms.TextBox
    Friend WithEvents NewLabel2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NewText4 As System.Windows.Forms.TextBox
    Friend WithEvents NewLabel5 As System.Windows.Forms.Label
    Friend WithEvents NewText3 As System.Windows.Forms.TextBox
    Friend WithEvents NewLabel4 As System.Windows.Forms.Label
    Friend WithEvents NewText2 As System.Windows.Forms.TextBox
    Friend WithEvents NewLabel6 As System.Windows.Forms.Label
    Friend WithEvents NewButton2 As System.Windows.Forms.Button
    Friend WithEvents NewButton3 As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OffsetBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
