Partial Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents 筛选 As System.Windows.Forms.Button
    Friend WithEvents 排序 As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents searchBox As System.Windows.Forms.TextBox
    Friend WithEvents buttonPZ As System.Windows.Forms.Button
    Friend WithEvents criteriaGroup1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents valueBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cCOL1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents keywordBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents headerCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 删除 As System.Windows.Forms.Button
    Friend WithEvents fieldCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cUseTJ2 As System.Windows.Forms.CheckBox
    Friend WithEvents criteriaGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents comAndOR2 As System.Windows.Forms.ComboBox
    Friend WithEvents valueBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cCOL2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cUseTJ3 As System.Windows.Forms.CheckBox
    Friend WithEvents criteriaGroup3 As System.Windows.Forms.GroupBox
    Friend WithEvents valueBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cCOL3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents comAndOR3 As System.Windows.Forms.ComboBox
    Friend WithEvents fieldCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents fieldCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

End Class
