Partial Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text4 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Text2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Text3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button2 As Button
    Public WithEvents GroupBox5 As GroupBox
    Public WithEvents Label13 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Label15 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Label18 As Label
    Public WithEvents Label26 As Label
    Public WithEvents Label27 As Label
    Public WithEvents Label16 As Label
    Friend WithEvents Option2 As RadioButton
End Class
