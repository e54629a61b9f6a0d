Partial Class ExcelToolForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents YI_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DUO_ChildDir As System.Windows.Forms.CheckBox
    Public WithEvents DuoFilePath As System.Windows.Forms.TextBox
    Public WithEvents DUO_Browser As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DuoStatusLabel2 As System.Windows.Forms.Label
    Public WithEvents DUO_Exit As System.Windows.Forms.Button
    Friend WithEvents DUO_ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents DUO_THbutton As System.Windows.Forms.Button
    Friend WithEvents DUO_PP As System.Windows.Forms.CheckBox
    Public WithEvents DuoStatusLabel1 As System.Windows.Forms.Label
    Public WithEvents DUO_Help As System.Windows.Forms.Button
    Public WithEvents DUO_CZbutton As System.Windows.Forms.Button
    Friend WithEvents DUO_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DUO_DZB As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 增加行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除当前行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
