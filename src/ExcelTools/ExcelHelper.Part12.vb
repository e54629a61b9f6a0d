Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' The column letters of the active sheet joined by commas ("A,B,C"), for a form's column
    ''' list: through the last used column when usedColumnsOnly, else through the sheet's last one.
    ''' </summary>
    Public Function GetColumnLetters(ByVal usedColumnsOnly As Boolean) As String
        Dim sheet As Excel.Worksheet = CType(ExcelApp.ActiveSheet, Excel.Worksheet)
        Dim last As Integer = If(usedColumnsOnly, GetLastColumn(sheet), sheet.Columns.Count)
        Dim letters As New List(Of String)
        For i As Integer = 1 To Math.Max(last, 1)
            letters.Add(ColumnNumberToLetters(i))
        Next
        Return String.Join(",", letters)
    End Function

End Module
End Namespace
