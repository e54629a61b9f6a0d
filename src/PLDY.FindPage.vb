' Holds form controls and maps a screen point to the index of the grid row whose on-screen
' rectangle contains it.
Partial Public Class PLDY
    Inherits System.Windows.Forms.Form

    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Option3 As System.Windows.Forms.RadioButton
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Function FindContainingPage(ByVal x As Integer, ByVal y As Integer) As Integer
        Dim lastRow As Integer = FileGrid.RowCount - 1
        For row As Integer = 0 To lastRow
            ' Row rectangles are in grid client coordinates, so converting them to screen means x
            ' and y must be screen coordinates.
            Dim bounds As Rectangle = FileGrid.RectangleToScreen(FileGrid.GetRowDisplayRectangle(row, False))
            If bounds.Contains(x, y) Then
                Return row
            End If
        Next
        ' With zero rows the loop runs 0 To -1, so it never iterates and -1 results.
        Return -1
    End Function

End Class
