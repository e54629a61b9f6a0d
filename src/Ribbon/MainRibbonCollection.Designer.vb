Imports EXCEL必备工具箱
Namespace Global.Ribbon
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")>
    <System.Diagnostics.DebuggerNonUserCode>
    Friend NotInheritable Class MainRibbonCollection
        Inherits Microsoft.Office.Tools.Ribbon.RibbonCollectionBase

        Friend Shared Instance As MainRibbonCollection

        <System.Diagnostics.DebuggerNonUserCode>
        Friend ReadOnly Property Ribbon() As EXCEL必备工具箱.ExcelToolboxRibbon
            Get
                Return MyBase.GetRibbon(Of EXCEL必备工具箱.ExcelToolboxRibbon)()
            End Get
        End Property

        Friend Sub New(ByVal factory As Microsoft.Office.Tools.Ribbon.RibbonFactory)
            MyBase.New(factory)
        End Sub
    End Class
End Namespace
