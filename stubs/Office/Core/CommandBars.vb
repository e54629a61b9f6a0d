' Stand-in for Office's shared library (Microsoft.Office.Core), written for this project (the host program can't be had):
' command bars (the cell menu) held in memory; Execute raises a button's Click, as a click in the menu would.
Namespace Microsoft.Office.Core

    Partial Public Class CommandBars
        Implements IEnumerable

        Private ReadOnly bars As New List(Of CommandBar)

        Public Sub New()
            ' Only these five bars exist here, where Excel has many more built-in command bars.
            For Each name In {"Worksheet Menu Bar", "Cell", "Row", "Column", "Ply"}
                bars.Add(New CommandBar(name))
            Next
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As CommandBar
            Get
                If TypeOf Index Is String Then
                    Dim found = bars.FirstOrDefault(Function(b) String.Equals(b.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No command bar named " & CStr(Index))
                    Return found
                End If
                Return bars(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return bars.Count
            End Get
        End Property

        ''' <summary>The first control, on any bar, whose type, Id and Tag match those given; Nothing if none.</summary>
        Public Function FindControl(Optional Type As Object = Nothing, Optional Id As Object = Nothing, Optional Tag As Object = Nothing,
                                    Optional Visible As Object = Nothing, Optional Recursive As Object = Nothing) As CommandBarControl
            ' Recursive is ignored, as no control here has sub-controls, while Office's
            ' FindControl with Recursive also searches popup menus.
            For Each bar In bars
                For Each ctrl As CommandBarControl In bar.Controls
                    If Type IsNot Nothing AndAlso CInt(Type) <> ctrl.Type Then Continue For
                    If Id IsNot Nothing AndAlso CInt(Id) <> ctrl.Id Then Continue For
                    If Tag IsNot Nothing AndAlso CStr(Tag) <> ctrl.Tag Then Continue For
                    If Visible IsNot Nothing AndAlso CBool(Visible) AndAlso Not ctrl.Visible Then Continue For
                    Return ctrl
                Next
            Next
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return bars.GetEnumerator()
        End Function
    End Class

    Partial Public Class CommandBar
        Public Sub New(name As String)
            Me.Name = name
            Controls = New CommandBarControls(Me)
        End Sub

        Public Property Name As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property Controls As CommandBarControls
    End Class

    Partial Public Class CommandBarControls
        Implements IEnumerable

        Private ReadOnly items As New List(Of CommandBarControl)
        Private ReadOnly owner As CommandBar

        Friend Sub New(owner As CommandBar)
            Me.owner = owner
        End Sub

        ''' <summary>Adds a control at position Before (1-based; at the end when omitted).</summary>
        Public Function Add(Optional Type As Object = Nothing, Optional Id As Object = Nothing, Optional Parameter As Object = Nothing,
                            Optional Before As Object = Nothing, Optional Temporary As Object = Nothing) As CommandBarControl
            Dim ctrl As CommandBarControl
            Dim kind = If(Type Is Nothing, MsoControlType.msoControlButton, CType(CInt(Type), MsoControlType))
            ' Only the button type gives a CommandBarButton; Office makes popups, edit boxes and
            ' other kinds of their own, which here are plain controls whose Execute does nothing.
            If kind = MsoControlType.msoControlButton Then ctrl = New CommandBarButton() Else ctrl = New CommandBarControl()
            ctrl.Type = kind
            If Id IsNot Nothing Then ctrl.Id = CInt(Id)
            If Parameter IsNot Nothing Then ctrl.Parameter = CStr(Parameter)
            ' Temporary is only recorded: nothing removes such controls when the host closes, as
            ' Office does.
            ctrl.Temporary = Temporary IsNot Nothing AndAlso CBool(Temporary)
            ctrl.Parent = owner
            ctrl.Collection = Me
            Dim position = If(Before Is Nothing, items.Count, Math.Max(0, Math.Min(items.Count, CInt(Before) - 1)))
            items.Insert(position, ctrl)
            Return ctrl
        End Function

        Default Public ReadOnly Property Item(Index As Object) As CommandBarControl
            Get
                If TypeOf Index Is String Then Return items.FirstOrDefault(Function(c) c.Caption = CStr(Index))
                Return items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Friend Sub Remove(ctrl As CommandBarControl)
            items.Remove(ctrl)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Partial Public Class CommandBarControl
        Friend Collection As CommandBarControls

        Public Property Type As MsoControlType
        Public Property Id As Integer = 1
        Public Property Caption As String = ""
        Public Property Tag As String = ""
        Public Property Parameter As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property BeginGroup As Boolean
        Public Property Temporary As Boolean
        Public Property Parent As CommandBar

        ''' <summary>Does what a click on the control does.</summary>
        Public Overridable Sub Execute()
        End Sub

        Public Sub Delete(Optional Temporary As Object = Nothing)
            ' The Temporary argument is ignored and the control goes at once.
            If Collection IsNot Nothing Then Collection.Remove(Me)
            Collection = Nothing
        End Sub
    End Class

    Partial Public Class CommandBarButton
        Inherits CommandBarControl

        Public Event Click(Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)

        Public Property FaceId As Integer

        ''' <summary>Raises Click, as a click on the button in its menu does.</summary>
        Public Overrides Sub Execute()
            Dim cancel As Boolean = False
            RaiseEvent Click(Me, cancel)
        End Sub
    End Class

End Namespace
