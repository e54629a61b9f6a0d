' Designer-side part of a Windows Forms form that declares a count spinner, three labels and a
' group box holding two mode radio buttons; the constructor builds them through
' InitializeComponent, and Dispose frees the component container before the base form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm5
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents CountInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SecondModeOption As System.Windows.Forms.RadioButton
    Friend WithEvents FirstModeOption As System.Windows.Forms.RadioButton

    Private _isInitialized As Boolean = True

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is freed only on explicit disposal and only if it was created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
