<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm9
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents attaches and detaches Handles methods automatically whenever these fields are
    ''' reassigned.
    ''' </summary>
    Friend WithEvents _button1Control As System.Windows.Forms.Button
    Friend WithEvents _button2Control As System.Windows.Forms.Button
    Friend WithEvents _button3Control As System.Windows.Forms.Button
    Friend WithEvents _exportProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents _groupBox1Control As System.Windows.Forms.GroupBox
    Friend WithEvents _foldRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _label17Control As System.Windows.Forms.Label
    Friend WithEvents _czmlCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _filesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _button4Control As System.Windows.Forms.Button
    Friend WithEvents _button5Control As System.Windows.Forms.Button
    Friend WithEvents _firstLabel As System.Windows.Forms.Label
    Friend WithEvents _optionsPanel As System.Windows.Forms.Panel
    Friend WithEvents _label2Control As System.Windows.Forms.Label
    Friend WithEvents _label3Control As System.Windows.Forms.Label
    Friend WithEvents _helpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents _fourthLabel As System.Windows.Forms.Label
    Friend WithEvents _fifthLabel As System.Windows.Forms.Label
    Friend WithEvents _label6Control As System.Windows.Forms.Label

    Private DQTPSXB As Boolean = False
    ''' <summary>
    ''' Shared, so one reference serves every ToolboxForm9, not one per form.
    ''' </summary>
    Friend Shared DefaultInstance As ToolboxForm9

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form release its own resources even if disposing the component
        ' list throws.
        Try
            ' Only an explicit Dispose frees the component list; on the finalizer path disposing
            ' is False and managed objects are left alone. The list may be Nothing.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
