' Designer-generated form whose constructor builds its controls through InitializeComponent, and
' whose Dispose releases the component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CsvImportForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Dim _loadedMarker As Object = True

    Dim _hasLoaded As Boolean = False

    Friend Shared Instance As CsvImportForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit dispose call, not finalization, releases the container, and only if
            ' it exists.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs from Finally so the base form is still disposed if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
