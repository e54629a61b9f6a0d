' The controls ComparisonToolForm's InitializeComponent creates and no file declared, its
' constructor and its Dispose.
Partial Public Class ComparisonToolForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose disposes this only when disposing is True and the field is not Nothing.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents 普通 As System.Windows.Forms.TabPage
    Friend WithEvents 对照表 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' GridMenu and LoadForm treat cells 0 and 1 of each row as one key-value pair.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 增加行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除当前行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TargetTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Visible only while SetControlsEnabled(True) has put the form in its busy state.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents ShowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowOptionCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RefreshCheckState and ValidateRadioSelection keep this and FourthOptionCheckBox from both
    ''' being checked.
    ''' </summary>
    Friend WithEvents SecondOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FourthOptionCheckBox As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Finally makes sure the base Dispose runs even if disposing _components throws.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization, so other managed objects
            ' are left alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
