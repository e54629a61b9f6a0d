' Declares a Windows Forms window that builds its controls through InitializeComponent when
' constructed and releases its component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm16
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, so a call from finalization
            ' leaves managed objects alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents LinkLabel2 As LinkLabel

    Public Sub New()

        ' 此调用是设计器所必需的。

        InitializeComponent()

    End Sub

    Private _isInitialized As Boolean = True

    ''' <summary>
    ''' This field is Shared, so every instance of the form reads and writes the same single
    ''' reference.
    ''' </summary>
    Friend Shared DefaultInstance As ExcelToolboxForm16

End Class
