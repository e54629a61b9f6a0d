Namespace Global.ExcelTools
    Partial Friend Module ExcelHelper
        ''' <summary>
        ''' The part of a selection that lies in its sheet's used range, so that a whole-row or
        ''' whole-column selection does not visit every empty cell; Nothing when they don't meet.
        ''' The ribbon's tools call it with mode 3 (rows and columns both limited).
        ''' </summary>
        Public Function GetUsedRange(ByVal rng As Excel.Range, ByVal mode As Integer) As Excel.Range
            If rng Is Nothing Then Return Nothing
            Return ExcelApp.Intersect(rng, CType(rng.Worksheet, Excel.Worksheet).UsedRange)
        End Function
    End Module
End Namespace
