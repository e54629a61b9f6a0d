' A designer-generated partial form that builds its controls through InitializeComponent when
' constructed and releases its component container when disposed.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器需要以下过程
    Private _components As System.ComponentModel.IContainer

    Private _isInitialized As Boolean = True
    Private _isClosing As Boolean = False
    Friend Shared Instance As ToolboxForm33

#Region "窗体类初始化"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on explicit disposal, and only when it exists.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs in Finally so base cleanup still happens if the container's disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
