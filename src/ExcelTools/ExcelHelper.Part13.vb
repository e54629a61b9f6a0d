Namespace Global.ExcelTools
    Partial Friend Module ExcelHelper
        ''' <summary>
        ''' The part of a selection that lies in its sheet's used range, so that a whole-column
        ''' selection does not visit every empty row; Nothing when they do not overlap. The mode
        ''' is the caller's kind of cells.
        ''' </summary>
        Public Function TrimRange(ByVal rng As Excel.Range, ByVal mode As Integer) As Excel.Range
            If rng Is Nothing Then Return Nothing
            Return rng.Application.Intersect(rng, rng.Worksheet.UsedRange)
        End Function
    End Module
End Namespace
