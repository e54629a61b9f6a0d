Partial Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents WorkbookRadio As System.Windows.Forms.RadioButton
    Public WithEvents ActiveSheetRadio As System.Windows.Forms.RadioButton
    Public WithEvents SelectionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents 读取超链接内容 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents 批注 As System.Windows.Forms.TabPage
    Friend WithEvents 颜色 As System.Windows.Forms.TabPage
    Friend WithEvents 超链接 As System.Windows.Forms.TabPage
    Friend WithEvents 删除 As System.Windows.Forms.TabPage
    Friend WithEvents 简繁 As System.Windows.Forms.TabPage
    Friend WithEvents 其他 As System.Windows.Forms.TabPage
    Public WithEvents 替换批注内容 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
