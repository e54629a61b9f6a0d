' Part of the stand-in for Excel's interop library (the host program can't be had): the members
' that part 4's forms (issue 8) call.
Namespace Microsoft.Office.Interop.Excel
    Partial Public Class Worksheet
        ''' <summary>A worksheet of cells (chart sheets are not held by the stand-in).</summary>
        Public ReadOnly Property Type As XlSheetType = XlSheetType.xlWorksheet
    End Class
End Namespace
