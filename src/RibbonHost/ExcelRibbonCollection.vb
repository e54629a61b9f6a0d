' Gives typed access to the add-in's ribbon by passing the ribbon factory to the base collection
' and asking it for the ExcelToolboxRibbon instance on each read.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Tools.Ribbon

Namespace Global.RibbonHost
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")> _
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Partial Friend NotInheritable Class ExcelRibbonCollection

        Inherits RibbonCollectionBase

        ''' <summary>
        ''' The factory goes straight to RibbonCollectionBase, which does the ribbon lookup; this
        ''' class keeps no state of its own.
        ''' </summary>
        Friend Sub New(ByVal factory As RibbonFactory)
            MyBase.New(factory)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend ReadOnly Property MainRibbon() As Global.EXCEL必备工具箱.ExcelToolboxRibbon
            Get
                ' Nothing is cached here, so each read of MainRibbon repeats the typed lookup.
                Return Me.GetRibbon(Of Global.EXCEL必备工具箱.ExcelToolboxRibbon)()
            End Get
        End Property

    End Class
End Namespace
