' Host stand-in, written for this project: loads the add-in the way the Office add-in runtime does.
Imports System.Reflection

Imports Microsoft.Office.Tools.Ribbon

''' <summary>Hands the add-in its host objects, as the runtime's service provider does.</summary>
Public Class HostServices
    Implements IServiceProvider

    Private ReadOnly _app As Excel.Application

    Public Sub New(app As Excel.Application)
        _app = app
    End Sub

    Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
        If serviceType.IsInstanceOfType(_app) Then Return _app
        Return Nothing
    End Function
End Class

''' <summary>The loaded add-in: its ThisAddIn object and the ribbons it returned.</summary>
Public Class LoadedAddIn
    Public Property AddIn As Microsoft.Office.Tools.AddInBase
    Public Property Ribbons As RibbonBase()
    Public Property AutomationObject As Object

    ''' <summary>Runs Shutdown, as the runtime does when the host closes.</summary>
    Public Sub Unload()
        AddIn.HostShutdown()
    End Sub
End Class

Public Module AddInLoader
    ''' <summary>
    ''' Finds the add-in's entry class by its StartupObject attribute, constructs it with a factory,
    ''' runs Initialize and FinishInitialization (so Startup runs) and asks it for its ribbons.
    ''' </summary>
    Public Function Load(app As Excel.Application, addInAssembly As Assembly) As LoadedAddIn
        ' Windows always has its display metrics key, which 导入图片 reads; Mono's registry starts without it.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Control Panel\Desktop\WindowMetrics").Close()
        Dim entry = addInAssembly.GetTypes().First(Function(t) t.GetCustomAttributes(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute), False).Length > 0)
        Dim addIn = CType(Activator.CreateInstance(entry, New Object() {New Microsoft.Office.Tools.Excel.ApplicationFactory(), New HostServices(app)}), Microsoft.Office.Tools.AddInBase)
        addIn.HostInitialize()
        addIn.HostFinishInitialization()
        Return New LoadedAddIn With {
            .AddIn = addIn,
            .Ribbons = addIn.HostCreateRibbonObjects(),
            .AutomationObject = addIn.HostRequestComAddInAutomationService()}
    End Function

    ''' <summary>The add-in this host is built with.</summary>
    Public Function AddInAssembly() As Assembly
        Return Assembly.Load("EXCEL")
    End Function
End Module
