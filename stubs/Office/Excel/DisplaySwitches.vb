' Part of the Excel stand-in (see stubs/Office/Excel/Application.vb): the display switches that the
' ribbon's view toggle (ExcelToolboxRibbon.DisplayToggles.vb) flips. Nothing is rendered; they are only held.
Namespace Microsoft.Office.Interop.Excel
    Partial Public Class Application
        Public Property DisplayFormulaBar As Boolean = True
    End Class

    Partial Public Class Window
        Public Property DisplayHeadings As Boolean = True
    End Class
End Namespace
