Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The last used row of a sheet; with a column number above 0, the last row of that
    ''' column holding a value.</summary>
    Public Function GetLastRow(ByVal sheet As Excel.Worksheet, Optional ByVal column As Integer = 0) As Integer
        Dim used As Excel.Range = sheet.UsedRange
        Dim last As Integer = used.Row + used.Rows.Count - 1
        If column > 0 Then
            Do While last > 1 AndAlso IsEmptyValue(CType(sheet.Cells(last, column), Excel.Range).Value)
                last -= 1
            Loop
        End If
        Return last
    End Function

    ''' <summary>The last used column of a sheet.</summary>
    Public Function GetLastColumn(ByVal sheet As Excel.Worksheet) As Integer
        Dim used As Excel.Range = sheet.UsedRange
        Return used.Column + used.Columns.Count - 1
    End Function

    ''' <summary>Loads the registration that the licensed tools find in SourceFolder ("" = not
    ''' registered: they show the registration form and stop). A registration is checked by the
    ''' native licence library (ValidateLicense), which is not to be had here, so none is loaded
    ''' and SourceFolder stays as it is.</summary>
    Public Sub LoadSourceFolder()
    End Sub

End Module
End Namespace
