Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    ''' <summary>Removes every hyperlink of the collection (a cell's Hyperlinks).</summary>
    Private Sub DeleteHyperlinks(ByVal links As Excel.Hyperlinks)
        links.Delete()
    End Sub

    ''' <summary>
    ''' The second fill mode: an empty cell takes the value of the filled cell below it. Cells are
    ''' visited bottom to top, so a run of blanks takes the value under the run.
    ''' </summary>
    Private Sub 向上填充(ByVal rng As Excel.Range)
        If rng Is Nothing Then Exit Sub
        Dim cells As New List(Of Excel.Range)
        For Each cell As Excel.Range In rng
            cells.Add(cell)
        Next
        For i As Integer = cells.Count - 1 To 0 Step -1
            Dim cell As Excel.Range = cells(i)
            If CStr(cell.Formula) = "" AndAlso CStr(cell.Offset(1, 0).Formula) <> "" Then
                cell.Value = cell.Offset(1, 0).Value
            End If
        Next
    End Sub
End Class
