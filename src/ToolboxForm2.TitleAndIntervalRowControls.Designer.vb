Partial Class ToolboxForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents KL_Nper As System.Windows.Forms.NumericUpDown
    Friend WithEvents ZD_cTC As System.Windows.Forms.CheckBox
    Friend WithEvents ZD_Grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents ZD_DJ As System.Windows.Forms.RadioButton
    Friend WithEvents ZD_DZ As System.Windows.Forms.RadioButton
    Friend WithEvents ZD_Equal As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BTH_JG As System.Windows.Forms.NumericUpDown
    Friend WithEvents BTH_JS As System.Windows.Forms.NumericUpDown
    Friend WithEvents BTH_KS As System.Windows.Forms.NumericUpDown
    Public WithEvents BTH_HELP As System.Windows.Forms.Button
    Public WithEvents BTH_SL As System.Windows.Forms.Button
    Public WithEvents BTH_EXIT As System.Windows.Forms.Button
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents BTH_QD As System.Windows.Forms.Button
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents JGH_cTC As System.Windows.Forms.CheckBox
    Friend WithEvents JGH_Grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents JGH_DJ As System.Windows.Forms.RadioButton
    Friend WithEvents JGH_DZ As System.Windows.Forms.RadioButton
    Friend WithEvents JGH_Equal As System.Windows.Forms.RadioButton
    Friend WithEvents JGH_nSL As System.Windows.Forms.NumericUpDown
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents BTH_TitleEND As System.Windows.Forms.NumericUpDown
    Public WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents BTH_TitleStart As System.Windows.Forms.NumericUpDown
End Class
