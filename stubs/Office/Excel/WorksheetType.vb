' Part of the stand-in for Excel's interop library (the host program can't be had): the member
' that the sheet-saving window (ExcelToolboxForm4) reads.
Namespace Microsoft.Office.Interop.Excel
    Partial Public Class Worksheet
        ''' <summary>A worksheet of cells (chart sheets are not held by the stand-in).</summary>
        Public ReadOnly Property Type As XlSheetType = XlSheetType.xlWorksheet
    End Class
End Namespace
