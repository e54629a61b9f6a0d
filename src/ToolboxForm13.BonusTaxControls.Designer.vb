Partial Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents NButton2 As System.Windows.Forms.Button
    Friend WithEvents NButton3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NText4 As System.Windows.Forms.TextBox
    Friend WithEvents NLabel5 As System.Windows.Forms.Label
    Friend WithEvents NText2 As System.Windows.Forms.TextBox
    Friend WithEvents NLabel6 As System.Windows.Forms.Label
    Friend WithEvents NText3 As System.Windows.Forms.TextBox
    Friend WithEvents NLabel4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents NJS As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents NText1 As System.Windows.Forms.TextBox
    Friend WithEvents NLabel1 As System.Windows.Forms.Label
    Friend WithEvents NOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents NOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents comYF As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents QNButton2 As System.Windows.Forms.Button
End Class
