<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    Private _isInitialized As Boolean = False
    Private _headerText As String = ""
    Private _footerText As String = ""
    Private _sampleText As String = ""
    Private _formulaText As String = ""
    Private _statusText As String = ""
    Private _noteText As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Component 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents MhToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ZxOption As System.Windows.Forms.RadioButton
    Friend WithEvents HxOption As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SpacingSpinner As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SwgToggle As System.Windows.Forms.CheckBox
    Friend WithEvents SwkToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BlackAndWhiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents cTOP As System.Windows.Forms.CheckBox
    Friend WithEvents EnableYjToggle As System.Windows.Forms.CheckBox
    Friend WithEvents EnableYmToggle As System.Windows.Forms.CheckBox
    Friend WithEvents cRIGHT As System.Windows.Forms.CheckBox
    Friend WithEvents cLEFT As System.Windows.Forms.CheckBox
    Friend WithEvents BottomBorderToggle As System.Windows.Forms.CheckBox
    Friend WithEvents SpacingToggle As System.Windows.Forms.CheckBox
    Friend WithEvents ValueText As System.Windows.Forms.TextBox
    Friend WithEvents MarginUnitBox As System.Windows.Forms.TextBox
    Friend WithEvents vRIGHT As System.Windows.Forms.TextBox
    Friend WithEvents vLEFT As System.Windows.Forms.TextBox
    Friend WithEvents BottomMarginBox As System.Windows.Forms.TextBox
    Friend WithEvents vTOP As System.Windows.Forms.TextBox
    Friend WithEvents AllPagesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HorizontalCenterCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VerticalCenterCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OrientationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShowBordersCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BordersTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PreviewButton As System.Windows.Forms.Button
    Friend WithEvents ScaleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScaleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PortraitRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkClearYM As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ExtraCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CzmlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 带换行符的示例ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 页眉页脚中使用图片示例ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents chkClearYJ As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnlyVisible As System.Windows.Forms.CheckBox
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents ActionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ActionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
