Partial Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label20 As Label
    Friend WithEvents tNoKZMs As TextBox
    Friend WithEvents cNoKZMs As CheckBox
    Friend WithEvents TabPage3 As TabPage
    Public WithEvents Label29 As Label
    Public WithEvents Label30 As Label
    Public WithEvents Label31 As Label
    Public WithEvents tDZB As TextBox
    Public WithEvents Label44 As Label
    Public WithEvents DCwjLIst As Button
    Public WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Public WithEvents CheckBox2 As CheckBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents ML_tBBH As TextBox
    Friend WithEvents ML_Cbbh As CheckBox
    Friend WithEvents ML_tBH As TextBox
    Friend WithEvents ML_Cbh As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Public WithEvents ML_DCwjLIst As Button
    Friend WithEvents ML_tML As TextBox
    Friend WithEvents ML_XZML As Button
    Friend WithEvents Label50 As Label
    Public WithEvents ML_rename As Button
    Public WithEvents ML_TabControl As TabControl
    Public WithEvents TabPage10 As TabPage
    Public WithEvents Label52 As Label
    Public WithEvents Label53 As Label
    Public WithEvents Panel1 As Panel
    Public WithEvents ML_tZJZF As TextBox
    Public WithEvents ML_RzjQD As RadioButton
    Public WithEvents ML_rZJhz As RadioButton
    Public WithEvents Label54 As Label
    Public WithEvents TabPage11 As TabPage
    Friend WithEvents ML_nQC As NumericUpDown
    Public WithEvents Label55 As Label
    Public WithEvents Label56 As Label
    Public WithEvents Label57 As Label
    Public WithEvents ML_RqcHZ As RadioButton
End Class
