Partial Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form

    Public WithEvents KZ_frame1 As System.Windows.Forms.GroupBox
    Public WithEvents KZ_Option1 As System.Windows.Forms.RadioButton
    Public WithEvents KZ_Option2 As System.Windows.Forms.RadioButton
    Public WithEvents KZ_frame2 As System.Windows.Forms.GroupBox
    Public WithEvents KZ_Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents KZ_Exit As System.Windows.Forms.Button
    Public WithEvents SlButton As System.Windows.Forms.Button
    Public WithEvents QdButton2 As System.Windows.Forms.Button
    Public WithEvents KZ_Help As System.Windows.Forms.Button
End Class
