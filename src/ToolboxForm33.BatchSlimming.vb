Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    ''' <summary>The batch tab's option that takes the files of the subfolders too.</summary>
    Friend Shared Function GetRadioFold(ByVal form As Object) As RadioButton
        Return DirectCast(form, ToolboxForm33).RadioFold
    End Function

    ''' <summary>
    ''' The batch tab (批量文档减肥): slims every workbook in a chosen folder, and in its subfolders
    ''' when RadioFold is ticked, saving each in place.
    ''' </summary>
    Private Sub 批量文档减肥()
        Dim files() As String = ExcelTools.ExcelHelper.BrowseFolderFiles(GetRadioFold(Me).Checked)
        ' Cancelling the folder dialog, or a folder with no files, gives Nothing.
        If files Is Nothing Then Return
        SlimFiles(files.Where(Function(f) LCase(IO.Path.GetExtension(f)).StartsWith(".xls")).ToArray())
    End Sub

    ''' <summary>Opens each file, slims it and saves it; closing the window stops before the next file.</summary>
    Private Sub SlimFiles(ByVal files() As String)
        Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
        Dim book As Excel.Workbook
        SetPanelEnabled(True)
        app.ScreenUpdating = False
        app.DisplayAlerts = False
        Me.PL_ProgressBar1.Value = 0
        Me.PL_ProgressBar1.Maximum = files.Length
        Try
            For Each file As String In files
                Me.PL_ProgressBar1.Value += 1
                Application.DoEvents()
                If _isClosing Then Exit For
                book = app.Workbooks.Open(file)
                SlimWorkbook(book)
                book.Close(True)
            Next
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        Finally
            app.ScreenUpdating = True
            app.DisplayAlerts = True
            SetPanelEnabled(False)
        End Try
    End Sub

    ''' <summary>
    ''' One workbook: its custom styles go when PL_SCstytle is ticked, every object but cell comments
    ''' when PL_DelAllPic is, and on each worksheet the rows and columns past the last filled ones.
    ''' </summary>
    Private Sub SlimWorkbook(ByVal book As Excel.Workbook)
        Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
        Dim lastRow As Integer
        Dim lastCol As Integer
        If Me.PL_SCstytle.Checked Then
            For i As Integer = book.Styles.Count To 1 Step -1
                If Not book.Styles(i).BuiltIn Then book.Styles(i).Delete()
            Next
        End If
        Me.PL_ProgressBar2.Value = 0
        Me.PL_ProgressBar2.Maximum = book.Worksheets.Count
        For Each sheet As Excel.Worksheet In book.Worksheets
            Me.PL_ProgressBar2.Value += 1
            If Me.PL_DelAllPic.Checked Then
                For i As Integer = sheet.Shapes.Count To 1 Step -1
                    If sheet.Shapes.Item(i).Type <> Microsoft.Office.Core.MsoShapeType.msoComment Then sheet.Shapes.Item(i).Delete()
                Next
            End If
            If app.WorksheetFunction.CountA(sheet.Cells) = 0 Then Continue For
            lastRow = ExcelTools.ExcelHelper.GetLastRow(sheet)
            Do While app.WorksheetFunction.CountA(sheet.Rows(lastRow)) = 0
                lastRow -= 1
            Loop
            lastCol = ExcelTools.ExcelHelper.GetLastColumn(sheet)
            Do While app.WorksheetFunction.CountA(sheet.Columns(lastCol)) = 0
                lastCol -= 1
            Loop
            If lastRow < sheet.Rows.Count Then sheet.Range(sheet.Cells(lastRow + 1, 1), sheet.Cells(sheet.Rows.Count, 1)).EntireRow.Delete()
            If lastCol < sheet.Columns.Count Then sheet.Range(sheet.Cells(1, lastCol + 1), sheet.Cells(1, sheet.Columns.Count)).EntireColumn.Delete()
        Next
    End Sub
End Class
