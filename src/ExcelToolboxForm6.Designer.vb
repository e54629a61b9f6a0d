Partial Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitCountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents StartRowUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeaderRowsUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents SaveHintLabel As System.Windows.Forms.Label
    Public WithEvents PathHintLabel As System.Windows.Forms.Label
    Public WithEvents SaveSeparateCheck As System.Windows.Forms.CheckBox
    Public WithEvents ValidationCheck As System.Windows.Forms.CheckBox
    Public WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents SplitProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents HelpLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ColumnComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AddCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ModeTabs As System.Windows.Forms.TabControl
    Friend WithEvents RegularTab As System.Windows.Forms.TabPage
    Friend WithEvents QuickTab As System.Windows.Forms.TabPage
    Friend WithEvents QuickHintLabel As System.Windows.Forms.Label
    Public WithEvents QuickFrameGroup As System.Windows.Forms.GroupBox
    Friend WithEvents QuickHelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents QuickColumnsUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents BottomEnabledBox As System.Windows.Forms.CheckBox
    Public WithEvents QuickRowsLabel As System.Windows.Forms.Label
    Public WithEvents QuickColumnsLabel As System.Windows.Forms.Label
    Friend WithEvents QuickSecondUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuickFirstUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents QuickTopCheck As System.Windows.Forms.CheckBox
    Public WithEvents QuickSizeLabel As System.Windows.Forms.Label
    Public WithEvents QuickFileLabel As System.Windows.Forms.Label
    Public WithEvents QuickPrefixLabel As System.Windows.Forms.Label
    Friend WithEvents QuickProgressBar As System.Windows.Forms.ProgressBar
    Public WithEvents QuickOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents QuickColumnComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents QuickNameLabel As System.Windows.Forms.Label
    Public WithEvents QuickSheetLabel As System.Windows.Forms.Label
    Public WithEvents QuickSplitButton As System.Windows.Forms.Button
End Class
