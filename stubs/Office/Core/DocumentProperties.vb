' Stand-in for Office's shared library (Microsoft.Office.Core), written for this project (the host program can't be had):
' a workbook's custom document properties, held in memory and saved with the workbook.
Namespace Microsoft.Office.Core

    Partial Public Class DocumentProperties
        Implements IEnumerable

        Private ReadOnly items As New List(Of DocumentProperty)

        Public Function Add(Name As String, LinkToContent As Boolean, Optional Type As Object = Nothing,
                            Optional Value As Object = Nothing, Optional LinkSource As Object = Nothing) As DocumentProperty
            If items.Any(Function(p) String.Equals(p.Name, Name, StringComparison.OrdinalIgnoreCase)) Then
                Throw New ArgumentException("A property named " & Name & " already exists.")
            End If
            ' LinkToContent and LinkSource are ignored, so no property is ever tied to workbook
            ' content as Office allows.
            Dim prop As New DocumentProperty(Me) With {.Name = Name, .Value = Value,
                .Type = If(Type Is Nothing, MsoDocProperties.msoPropertyTypeString, CType(CInt(Type), MsoDocProperties))}
            items.Add(prop)
            Return prop
        End Function

        Default Public ReadOnly Property Item(Index As Object) As DocumentProperty
            Get
                If TypeOf Index Is String Then
                    Dim found = items.FirstOrDefault(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No property named " & CStr(Index))
                    Return found
                End If
                Return items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Friend Sub Remove(prop As DocumentProperty)
            items.Remove(prop)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
    End Class

    Partial Public Class DocumentProperty
        Private ReadOnly owner As DocumentProperties

        Friend Sub New(owner As DocumentProperties)
            Me.owner = owner
        End Sub

        Public Property Name As String
        Public Property Value As Object
        Public Property Type As MsoDocProperties

        Public Sub Delete()
            owner.Remove(Me)
        End Sub
    End Class

End Namespace
