' Exposes the toolbox ribbon through a ribbon collection and registers the ribbon controls in the
' shared constructor, which the language runs once before this class is first used.
' InitializeRibbon separately hands startup to the host's ribbon starter.
Imports EXCEL必备工具箱
Namespace Global.RibbonUi
    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")> _
    Friend NotInheritable Class MainRibbon
        Inherits Microsoft.Office.Tools.Ribbon.RibbonCollectionBase

        Friend Sub New(ByVal factory As Microsoft.Office.Tools.Ribbon.RibbonFactory)
            MyBase.New(factory)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Friend ReadOnly Property ToolsTab() As ToolboxRibbon
            Get
                ' Gets the ToolboxRibbon instance from the base collection by its type.
                Return Me.GetRibbon(Of ToolboxRibbon)()
            End Get
        End Property

        Shared Sub New()
            RegisterRibbonControls()
        End Sub

        Friend Shared Sub InitializeRibbon()
            StartupHost.RibbonStarter.Start()
        End Sub

        ''' <summary>
        ''' Returns a constant and reads no state.
        ''' </summary>
        Friend Shared Function IsAlwaysEnabled() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Returns a constant False and reads no state.
        ''' </summary>
        Friend Shared Function IsOverrideActive() As Boolean
            Return False
        End Function

        Friend Shared Sub RegisterRibbonControls()
            ComponentRegistry.Initialize()
        End Sub
    End Class
End Namespace
