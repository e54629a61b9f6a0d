' Defines the Windows Forms window's designer-managed fields: labels, text boxes, radio buttons, a
' group box and check boxes. The constructor builds the controls through InitializeComponent, and
' Dispose releases the component container before the base form tears down.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm36
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Private _launcherForm As ExcelToolboxForm11

    ''' <summary>
    ''' Shared, so a single reference is reachable through the class itself rather than through any
    ''' one instance.
    ''' </summary>
    Friend Shared DefaultInstance As ToolboxForm36

    Public Sub New()
        ' The base Form constructor must finish before InitializeComponent creates and attaches
        ' child controls.
        MyBase.New()

        'Windows 窗体设计器支持所必需的
        InitializeComponent()

    End Sub

    '窗体重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call, not on the
            ' finalizer path.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents R7S1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents R7 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents R8S1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents R8 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents HighlightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox

End Class
