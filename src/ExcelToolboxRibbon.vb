' Releases the ribbon's components on explicit disposal, then always passes disposal on to the
' base ribbon class.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base cleanup still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
