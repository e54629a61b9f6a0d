Partial Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents QNButton3 As System.Windows.Forms.Button
    Friend WithEvents Nyjgs As System.Windows.Forms.TextBox
    Friend WithEvents NLabel49 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents QNText4 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents QNText2 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents QNText3 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents QNtext1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents NText7 As System.Windows.Forms.TextBox
    Friend WithEvents NLabel7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents LWbutton3 As System.Windows.Forms.Button
    Friend WithEvents tLWJE As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LWbutton1 As System.Windows.Forms.Button
    Friend WithEvents LWbutton2 As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents Label61 As System.Windows.Forms.Label
End Class
