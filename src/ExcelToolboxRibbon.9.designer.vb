Option Explicit On

Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private components As System.ComponentModel.IContainer
    ''' <summary>Shows or hides the add-in's task pane; ToolboxModule keeps it in step with the pane.</summary>
    Friend WithEvents DH As Microsoft.Office.Tools.Ribbon.RibbonToggleButton

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If (disposing AndAlso Not Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
