' Designer half of a Windows form that declares a check box, three radio buttons and a link label
' with events, plus two Boolean flags and a text field; Dispose releases the component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components may be Nothing; when disposing is False, managed components are left
            ' alone.
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            ' This sits in Finally, so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private Components As System.ComponentModel.IContainer

    Friend WithEvents GJ_Cover As System.Windows.Forms.CheckBox
    Friend WithEvents GJ_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_R3 As System.Windows.Forms.RadioButton
    Friend WithEvents GJ_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel

#Region "变量"
    Dim _hasPendingChange As Boolean
    Dim _isLocked As Boolean
    Dim _currentText As String

#End Region
End Class
