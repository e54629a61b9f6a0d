' A Windows Forms dialog, split as a designer-generated partial class, that declares the dialog's
' controls as event-capable fields. It also holds a component container and two private state
' fields. The constructor calls InitializeComponent before anything else, and Dispose releases the
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MergeToolForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only when disposing is True, which is the managed-cleanup
            ' path rather than finalization. The Nothing check covers the case where no container
            ' was ever assigned.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form's cleanup still runs even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes every control reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents MergeHeaderCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' These two tab pages use non-ASCII identifiers, so any code that refers to them must use the
    ''' same names.
    ''' </summary>
    Friend WithEvents 常规合并 As System.Windows.Forms.TabPage
    Friend WithEvents 拼合式合并 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PH_Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents PH_NoFormula As System.Windows.Forms.CheckBox
    Friend WithEvents PH_FW2 As System.Windows.Forms.RadioButton
    Friend WithEvents PH_FW1 As System.Windows.Forms.RadioButton
    Friend WithEvents FW2ts As System.Windows.Forms.Label
    Friend WithEvents PH_N2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PH_N1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PH_BCSZ As System.Windows.Forms.Button
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents PH_Czml As System.Windows.Forms.CheckBox
    Friend WithEvents TitleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PH_LinkLabel2 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' This array is never allocated here, so it stays Nothing until something assigns it.
    ''' </summary>
    Private _mergeItems() As LayoutInfo
    ''' <summary>
    ''' This flag starts as True, because field initializers run before the constructor's
    ''' InitializeComponent call.
    ''' </summary>
    Private _isLoaded As Boolean = True

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
End Class
