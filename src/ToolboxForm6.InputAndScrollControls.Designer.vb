Partial Class ToolboxForm6
    Inherits System.Windows.Forms.Form

    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents FirstInputBox As System.Windows.Forms.TextBox
    Public WithEvents FirstInputScrollBar As System.Windows.Forms.VScrollBar
    Public WithEvents EndValueBox As System.Windows.Forms.TextBox
    Public WithEvents EndValueScroll As System.Windows.Forms.VScrollBar
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Public WithEvents FirstTextScroll As System.Windows.Forms.VScrollBar
    Public WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents SecondTextScroll As System.Windows.Forms.VScrollBar
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Button1 As System.Windows.Forms.Button
End Class
