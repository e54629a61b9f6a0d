' Releases the ribbon's components only when disposing is True, then hands off to the base
' ribbon's Dispose, even if that release throws.
Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A disposing value of False skips the components, and so does a components value of
            ' Nothing.
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
