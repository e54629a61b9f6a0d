' Gives typed access to the add-in's ToolboxRibbon through a ribbon collection, so callers can
' reach that ribbon without casting.
Imports EXCEL必备工具箱
Namespace Global.ToolboxRibbons
<System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"),  _
 System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend NotInheritable Class ToolboxRibbonCollection
    Inherits Microsoft.Office.Tools.Ribbon.RibbonCollectionBase
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend ReadOnly Property MainRibbon() As EXCEL必备工具箱.ToolboxRibbon
        Get
            ' The base collection finds the ribbon by its type, so no name string or cast is
            ' needed here.
            Return Me.GetRibbon(Of EXCEL必备工具箱.ToolboxRibbon)()
        End Get
    End Property

End Class
End Namespace
