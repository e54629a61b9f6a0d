Partial Class CsvImportForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TXT_Button3 As System.Windows.Forms.Button
    Friend WithEvents TXT_Button2 As System.Windows.Forms.Button
    Friend WithEvents TXT_Button1 As System.Windows.Forms.Button
    Friend WithEvents TXT_GRP1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents TXT_GRP2 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTr2 As System.Windows.Forms.RadioButton
    Friend WithEvents TXT_GRP3 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTr1 As System.Windows.Forms.RadioButton
    Friend WithEvents TXTcomFGF As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXToneSheet As System.Windows.Forms.CheckBox
    Friend WithEvents TXT_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CSV_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CSV_GRP2 As System.Windows.Forms.GroupBox
    Friend WithEvents CSV_GRP1 As System.Windows.Forms.GroupBox
    Friend WithEvents CSV_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents CSV_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents CSV_ZML As System.Windows.Forms.CheckBox
    Friend WithEvents CSV_Button3 As System.Windows.Forms.Button
    Friend WithEvents CSV_Button2 As System.Windows.Forms.Button
    Friend WithEvents CSV_Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
