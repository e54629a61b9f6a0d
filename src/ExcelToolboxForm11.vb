Imports System.Drawing.Drawing2D, System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Dim _isInitialized As Boolean
    Public THpzSource, THpzObject As String
    Sub New()
        ' The flag is set before InitializeComponent, so it already reads True while the
        ' designer-generated setup runs.
        _isInitialized = True

        ' 此调用是设计器所必需的。
        InitializeComponent()
    End Sub
    Friend Shared ActiveInstance As ExcelToolboxForm11

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this runs in Finally, the base Form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
