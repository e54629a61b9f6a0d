' Stand-in for the VSTO add-in runtime (Microsoft.Office.Tools), written for this project: the Office
' add-in runtime is part of the host program and can't be had here. It runs the add-in's lifecycle
' the way the runtime does, and no more.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.Office.Tools

    ''' <summary>The base of ThisAddIn: the host calls Initialize, InitializeDataBindings, FinishInitialization (which raises Startup) and, at the end, OnShutdown.</summary>
    Public MustInherit Class AddInBase
        Implements ISupportInitialize, IDisposable

        Private ReadOnly _factory As Factory
        Private ReadOnly _serviceProvider As IServiceProvider

        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler

        Protected Sub New(factory As Factory, serviceProvider As IServiceProvider, primaryCookie As String, identifier As String)
            _factory = factory
            _serviceProvider = serviceProvider
        End Sub

        ''' <summary>No cached data in this stand-in.</summary>
        Protected ReadOnly Property DataHost As Object
            Get
                Return Nothing
            End Get
        End Property

        Protected Overridable Sub Initialize()
        End Sub

        Protected Overridable Sub FinishInitialization()
        End Sub

        Protected Overridable Sub InitializeDataBindings()
        End Sub

        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Function RequestComAddInAutomationService() As Object
            Return Nothing
        End Function

        ''' <summary>The ribbons the add-in gives the host: every RibbonBase class of the add-in's assembly, as the runtime's default does.</summary>
        Protected Overridable Function CreateRibbonObjects() As Ribbon.RibbonBase()
            Dim ribbons As New List(Of Ribbon.RibbonBase)
            For Each t As Type In Me.GetType().Assembly.GetTypes()
                If GetType(Ribbon.RibbonBase).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                    ribbons.Add(CType(Activator.CreateInstance(t), Ribbon.RibbonBase))
                End If
            Next
            Return ribbons.ToArray()
        End Function

        Protected Function GetHostItem(Of T)(type As Type, cookie As String) As T
            Return CType(_serviceProvider.GetService(type), T)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' The host's side of the lifecycle: the runtime reaches these protected members from outside.
        Public Sub HostInitialize()
            Initialize()
            InitializeDataBindings()
        End Sub

        Public Sub HostFinishInitialization()
            FinishInitialization()
        End Sub

        Public Function HostCreateRibbonObjects() As Ribbon.RibbonBase()
            Return CreateRibbonObjects()
        End Function

        Public Function HostRequestComAddInAutomationService() As Object
            Return RequestComAddInAutomationService()
        End Function

        Public Sub HostShutdown()
            OnShutdown()
        End Sub
    End Class

    ''' <summary>The runtime's factory: makes the add-in's collections and ribbon factory.</summary>
    Public Class Factory
        Private ReadOnly _ribbonFactory As New Ribbon.RibbonFactory()

        Public Function GetRibbonFactory() As Ribbon.RibbonFactory
            Return _ribbonFactory
        End Function

        Public Function CreateCustomTaskPaneCollection(host As Object, container As Object, primaryCookie As String, identifier As String, owner As Object) As CustomTaskPaneCollection
            Return New CustomTaskPaneCollection()
        End Function

        Public Function CreateSmartTagCollection(host As Object, container As Object, primaryCookie As String, identifier As String, owner As Object) As SmartTagCollection
            Return New SmartTagCollection()
        End Function
    End Class

    Public Class CustomTaskPane
        Implements IDisposable

        Private _visible As Boolean
        Private _dock As Microsoft.Office.Core.MsoCTPDockPosition = Microsoft.Office.Core.MsoCTPDockPosition.msoCTPDockPositionRight

        Public Event VisibleChanged As EventHandler
        Public Event DockPositionChanged As EventHandler

        Friend Sub New(control As UserControl, title As String, window As Object)
            Me.Control = control
            Me.Title = title
            Me.Window = window
        End Sub

        Public ReadOnly Property Control As UserControl
        Public ReadOnly Property Title As String
        Public ReadOnly Property Window As Object
        ''' <summary>
        ''' Width and Height are plain numbers here and take any value in every dock position.
        ''' Excel's task pane refuses a new Width when docked at the top or bottom, and a new Height
        ''' when docked left or right.
        ''' </summary>
        Public Property Width As Integer = 300
        Public Property Height As Integer = 300

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value <> _visible Then
                    _visible = value
                    RaiseEvent VisibleChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Public Property DockPosition As Microsoft.Office.Core.MsoCTPDockPosition
            Get
                Return _dock
            End Get
            Set(value As Microsoft.Office.Core.MsoCTPDockPosition)
                If value <> _dock Then
                    _dock = value
                    RaiseEvent DockPositionChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Control?.Dispose()
        End Sub
    End Class

    Public Class CustomTaskPaneCollection
        Implements IEnumerable(Of CustomTaskPane), ISupportInitialize, IDisposable

        Private ReadOnly _panes As New List(Of CustomTaskPane)

        Public Function Add(control As UserControl, title As String) As CustomTaskPane
            Return Add(control, title, Nothing)
        End Function

        Public Function Add(control As UserControl, title As String, window As Object) As CustomTaskPane
            Dim pane As New CustomTaskPane(control, title, window)
            _panes.Add(pane)
            Return pane
        End Function

        Public Function Remove(pane As CustomTaskPane) As Boolean
            Return _panes.Remove(pane)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As CustomTaskPane
            Get
                Return _panes(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _panes.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of CustomTaskPane) Implements IEnumerable(Of CustomTaskPane).GetEnumerator
            Return _panes.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _panes.GetEnumerator()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each pane In _panes
                pane.Dispose()
            Next
            _panes.Clear()
        End Sub
    End Class

    Public Class SmartTagCollection
        Implements ISupportInitialize, IDisposable

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools.Excel
    ''' <summary>The Excel flavour of the runtime's factory, handed to ThisAddIn's constructor.</summary>
    Public Class ApplicationFactory
        Inherits Microsoft.Office.Tools.Factory
    End Class
End Namespace

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime
    ''' <summary>Marks the add-in's entry class; the host finds ThisAddIn by it.</summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute

        Public Sub New(index As Integer)
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer
    End Class
End Namespace
