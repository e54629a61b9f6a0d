' Disposes the ribbon's component container on explicit disposal, and always hands disposal on to
' the ribbon base class.
Option Explicit On

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    '''<summary>
    '''释放所有正在使用的资源。
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not Me.components Is Nothing Then
                Me.components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base cleanup still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
