' A partial Windows Forms form whose shown code frees its designer component container on disposal
' and holds a busy flag and a shared instance field.
Partial Public Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if releasing the components
        ' throws.
        Try
            If disposing Then
                If Not (Me._components Is Nothing) Then
                    Me._components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '筛选
    '排序
    '删除

    Private _isBusy As Boolean

    ''' <summary>
    ''' Shared, so all instances of this form see one value.
    ''' </summary>
    Private Shared _defaultInstance As ConditionFilterForm
End Class
