Partial Class MergeToolForm
    Inherits System.Windows.Forms.Form

    Public WithEvents PH_AllStyle As System.Windows.Forms.CheckBox
    Friend WithEvents PH_Check4 As System.Windows.Forms.CheckBox
    Public WithEvents PH_CheckBox3 As System.Windows.Forms.CheckBox
    Public WithEvents 执行追加合并 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FormulaTwoOption As System.Windows.Forms.RadioButton
    Friend WithEvents FormulaOneOption As System.Windows.Forms.RadioButton
    Friend WithEvents PH_FW2combo As System.Windows.Forms.ComboBox
    Friend WithEvents FormulaTwoSheets As System.Windows.Forms.Label
    Friend WithEvents NumericTwo As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericOne As System.Windows.Forms.NumericUpDown
    Friend WithEvents BcszButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PH_Check5 As System.Windows.Forms.CheckBox
    Public WithEvents PH_Noformat As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents CzmlCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CwjjCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PH_LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents CzmlOption As System.Windows.Forms.CheckBox

End Class
