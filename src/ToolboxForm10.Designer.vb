<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents FirstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents InputTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents FifthButton As System.Windows.Forms.Button
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FirstNumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ThirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents YxLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents HlycCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents FirstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SecondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SecondLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ThirdLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents FourthLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox

    Private _stateFlag As Boolean
    Private _isClosing As Boolean
End Class
