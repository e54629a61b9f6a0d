Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ImageDownloadForm

    ''' <summary>Puts a downloaded picture over a cell (or its merged area), sized to it and named
    ''' after its file, the name the download compares to skip pictures already there.</summary>
    Private Sub InsertPicture(ByVal cell As Excel.Range, ByVal filePath As String)
        Dim sheet As Excel.Worksheet = CType(cell.Parent, Excel.Worksheet)
        sheet.Shapes.AddPicture(filePath, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue,
                                CSng(cell.Left), CSng(cell.Top), CSng(cell.Width), CSng(cell.Height)).Name = IO.Path.GetFileName(filePath)
    End Sub

End Class
