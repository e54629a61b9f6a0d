Imports Microsoft.Office.Interop.Excel

''' <summary>What ToolboxForm15's jobs call and no file held: the bounds of an area (QYpos), the
''' super merge of a block (超级合并), and the jobs of tabs 1 to 4, which RunButton_Click starts but
''' no file writes (see README): they do nothing.</summary>
Partial Public Class ToolboxForm15

    ''' <summary>An area's first and last row and column.</summary>
    Private Class QYpos
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Class

    ''' <summary>Merges the block into one cell that keeps every value of it, one per line.</summary>
    Private Sub 超级合并(ByVal block As Range)
        Dim values As New List(Of String)
        For Each cell As Range In block.Cells
            If CStr(cell.Value) <> "" Then values.Add(CStr(cell.Value))
        Next
        block.ClearContents()
        block.Merge()
        block.Cells(1, 1).Value = String.Join(vbLf, values)
    End Sub

    Private Sub RunTabPage1()
    End Sub

    Private Sub RunTabPage2()
    End Sub

    Private Sub RunTabPage3()
    End Sub

    Private Sub RunTabPage4()
    End Sub
End Class
