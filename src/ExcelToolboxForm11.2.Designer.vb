Partial Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Public WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents WorkbookRadio As System.Windows.Forms.RadioButton
    Public WithEvents ActiveSheetRadio As System.Windows.Forms.RadioButton
    Public WithEvents SelectionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _helpToolTip As System.Windows.Forms.ToolTip
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button22 As System.Windows.Forms.Button
    Public WithEvents ReadHyperlinksButton As System.Windows.Forms.Button
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents CommentsTab As System.Windows.Forms.TabPage
    Friend WithEvents ColorTab As System.Windows.Forms.TabPage
    Friend WithEvents HyperlinksTab As System.Windows.Forms.TabPage
    Friend WithEvents DeleteTab As System.Windows.Forms.TabPage
    Friend WithEvents SimplifiedTraditionalTab As System.Windows.Forms.TabPage
    Friend WithEvents OtherTab As System.Windows.Forms.TabPage
    Public WithEvents ReplaceCommentsButton As System.Windows.Forms.Button
    Friend WithEvents HyperlinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Public WithEvents Button32 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button62 As System.Windows.Forms.Button
    Public WithEvents Button42 As System.Windows.Forms.Button
    Public WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents KeepOpenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button82 As System.Windows.Forms.Button
End Class
