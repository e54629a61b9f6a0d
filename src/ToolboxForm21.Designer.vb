Partial Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    Public WithEvents InputBox As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Public WithEvents PathBox As System.Windows.Forms.TextBox
    Public WithEvents FirstOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents SecondOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents ThirdOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents FourthOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents ThirdInputBox As System.Windows.Forms.TextBox
    Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents FourthInputBox As System.Windows.Forms.TextBox
    Public WithEvents FifthInputBox As System.Windows.Forms.TextBox
    Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents FifthOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents SixthOptionButton As System.Windows.Forms.RadioButton
    Public WithEvents SixthInputBox As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Picture4 As System.Windows.Forms.Panel
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ConfirmButton As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents ExtensionBox As System.Windows.Forms.TextBox
    Public WithEvents Check2 As System.Windows.Forms.CheckBox
    Public WithEvents Command1 As System.Windows.Forms.Button
End Class
