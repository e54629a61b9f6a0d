' Helpers for a form: a close button, a column hit test by screen point, a duplicate check on
' file-name and path rows, and a text handler that selects RadioButton2.
Imports ExcelTools
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Public Class PLDYword
    Dim gStr() As String
    Dim btree As Boolean
    Dim bcall As Boolean
    Dim MyApp As Word.Application
    Dim pDiz As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each column's displayed rectangle is mapped to screen coordinates so TW and TH must be
    ''' screen coordinates. The first match wins, and -1 means no column.
    ''' </summary>
    Private Function 获取所在列(ByVal TW As Integer, ByVal TH As Integer) As Integer
        Dim i As Integer, endi As Integer, rect As Rectangle
        获取所在列 = -1
        endi = DG.ColumnCount - 1
        For i = 0 To endi
            rect = DG.RectangleToScreen(DG.GetColumnDisplayRectangle(i, False))
            If rect.Contains(TW, TH) Then
                获取所在列 = i
                Exit For
            End If
        Next
    End Function

    Public Function ExistFileName(ByVal Row() As DataGridViewRow, ByVal S1 As String, ByVal S2 As String) As Boolean
        Dim FileName As String, Path As String
        ExistFileName = False
        FileName = S1
        Path = S2
        Try
            ' True only when cell 0 equals S1 and cell 1 equals S2 in the same row. Any exception
            ' while comparing leaves the result False.
            If Row _
                .Where(Function(WJM) WJM.Cells(0).Value = FileName And WJM.Cells(1).Value = Path) _
                .Select(Function(WJM) WJM).Any Then
                ExistFileName = True
                Exit Function
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' While bcall is set, text changes do not select RadioButton2.
        If bcall Then Exit Sub
        RadioButton2.Checked = True
    End Sub
End Class
