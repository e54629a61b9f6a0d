' Windows Forms partial class holding an Excel range and a flag; the constructor builds controls,
' and Dispose frees the component container before the base form.
Imports Range = Microsoft.Office.Interop.Excel.Range

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Private _selectedRange As Range = Nothing
    Private _initialized As Boolean = True

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
