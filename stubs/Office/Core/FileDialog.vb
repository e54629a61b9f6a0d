' Stand-in for Office's shared library (Microsoft.Office.Core), written for this project (the host program can't be had):
' the file dialog shows nothing; Show answers -1 (a choice made) when SelectedItems holds files put there before, else 0.
Namespace Microsoft.Office.Core

    Partial Public Class FileDialog
        Public Sub New(Optional type As MsoFileDialogType = MsoFileDialogType.msoFileDialogFilePicker)
            DialogType = type
        End Sub

        Public ReadOnly Property DialogType As MsoFileDialogType
        Public Property AllowMultiSelect As Boolean
        Public Property ButtonName As String = ""
        Public Property InitialFileName As String = ""
        Public Property Title As String = ""
        Public Property FilterIndex As Integer = 1
        Public ReadOnly Property Filters As New FileDialogFilters
        Public ReadOnly Property SelectedItems As New FileDialogSelectedItems

        Public Function Show() As Integer
            Return If(SelectedItems.Count > 0, -1, 0)
        End Function
    End Class

    Partial Public Class FileDialogFilter
        Public Property Description As String
        Public Property Extensions As String
    End Class

    Partial Public Class FileDialogFilters
        Implements IEnumerable

        Private ReadOnly items As New List(Of FileDialogFilter)

        Public Function Add(Description As String, Extensions As String, Optional Position As Object = Nothing) As Object
            Dim filter As New FileDialogFilter With {.Description = Description, .Extensions = Extensions}
            Dim at = If(Position Is Nothing, items.Count, Math.Max(0, Math.Min(items.Count, CInt(Position) - 1)))
            items.Insert(at, filter)
            Return filter
        End Function

        Public Sub Clear()
            items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As FileDialogFilter
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Partial Public Class FileDialogSelectedItems
        Implements IEnumerable

        Private ReadOnly items As New List(Of String)

        ''' <summary>Puts a chosen file in the list, as the person picking files would.</summary>
        Public Sub Add(path As String)
            items.Add(path)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As String
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

End Namespace
