' Windows Forms dialog declaring its buttons, option controls, sheet combo box, progress bar and
' two Boolean state flags. The constructor sets the flags and then calls InitializeComponent to
' build the controls. Dispose releases the component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm29
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AllRowsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FormatOptionOne As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents IncludeFormulaCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SheetComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RangeOptionTwo As System.Windows.Forms.RadioButton
    Friend WithEvents FirstRowRadio As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Private _isProcessing As Boolean
    Private _isClosing As Boolean

    Sub New()

        ' The flags get their values before InitializeComponent, so they already hold them while
        ' the controls are being created.
        _isProcessing = True
        _isClosing = False
        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only for managed disposal, and skipped when it is Nothing.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placed in Finally so base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
