Partial Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form

    Friend WithEvents LB_lblSL As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LB_check2 As System.Windows.Forms.CheckBox
    Friend WithEvents LB_check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LB_check3 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ZZ_QD As System.Windows.Forms.Button
    Friend WithEvents ZZ_help As System.Windows.Forms.Button
    Friend WithEvents ZZ_exit As System.Windows.Forms.Button
    Friend WithEvents ZZ_cHLGS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents DC_QC As System.Windows.Forms.RadioButton
    Friend WithEvents DC_HQ As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ZZ_QC As System.Windows.Forms.RadioButton
    Friend WithEvents ZZ_HQ As System.Windows.Forms.RadioButton
    Friend WithEvents ZZ_grWZ As System.Windows.Forms.GroupBox
    Friend WithEvents ZZ_YC As System.Windows.Forms.RadioButton
    Friend WithEvents ZZ_FG As System.Windows.Forms.RadioButton
    Friend WithEvents ZZ_regstr As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LB_CheckST As System.Windows.Forms.CheckBox
    Friend WithEvents LB_STnum As System.Windows.Forms.TextBox
    Friend WithEvents DC_R2_com As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
End Class
