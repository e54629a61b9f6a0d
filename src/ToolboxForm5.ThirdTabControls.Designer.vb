Partial Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PLfdbl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents GJ_GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GJ_ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents OptionRadio As System.Windows.Forms.RadioButton
    Public WithEvents GJ_MC1 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GJ_R7 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_R6 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_ZML As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GJ_HasSheetName As System.Windows.Forms.CheckBox
    Friend WithEvents GJ_HasFNname As System.Windows.Forms.CheckBox
    Friend WithEvents GJ_GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GJ_Button1 As System.Windows.Forms.Button
    Friend WithEvents GJ_Button2 As System.Windows.Forms.Button
    Friend WithEvents GJ_Button3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GJ_LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GJ_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GJ_R5 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_R4 As System.Windows.Forms.RadioButton
End Class
