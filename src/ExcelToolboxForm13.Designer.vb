Partial Class ExcelToolboxForm13
    Inherits System.Windows.Forms.Form

    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents DrtpGdTextBox As System.Windows.Forms.TextBox
    Public WithEvents DRTP_Option3 As System.Windows.Forms.RadioButton
    Public WithEvents DRTP_Option2 As System.Windows.Forms.RadioButton
    Public WithEvents DRTP_Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents DrtpTpwzCombo As System.Windows.Forms.ComboBox
    Public WithEvents Option5 As System.Windows.Forms.RadioButton
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Public WithEvents DrtpXskzmCheck As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents DrtpKdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DrtpDxbhCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DrtpSdzhbCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DrtpSsxsCheck As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
