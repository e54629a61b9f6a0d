' The save button's job, which Sub New wires to Button1.Click: each checked sheet is copied into a
' workbook of its own and saved in the chosen folder under the chosen main name and format.
Partial Public Class ExcelToolboxForm4

    Friend Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim app As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
        Try
            If app.Workbooks.Count = 0 OrElse CheckedListBox1.CheckedItems.Count = 0 Then
                MsgBox("请选择工作表", MsgBoxStyle.Information, "提示：")
                Exit Sub
            End If
            Dim book As Excel.Workbook = app.ActiveWorkbook
            ' RadioFold saves beside the workbook (in a new folder when Czml is on); Radiofiles
            ' saves in the folder picked into SaveMLtext.
            Dim folder As String = If(RadioFold.Checked, book.Path, SaveMLtext.Text.Trim())
            If folder = "" OrElse Not FileIO.FileSystem.DirectoryExists(folder) Then
                MsgBox("请选择保存文件的目标文件夹", MsgBoxStyle.Information, "提示：")
                Exit Sub
            End If
            If RadioFold.Checked AndAlso Czml.Checked Then
                folder = IO.Path.Combine(folder, IO.Path.GetFileNameWithoutExtension(book.Name) & "_" & Format(Now, "yyyyMMddHHmmss"))
                FileIO.FileSystem.CreateDirectory(folder)
            End If
            Dim mainName As String = If(cBLGS.Checked, IO.Path.GetFileNameWithoutExtension(book.Name), NameText.Text.Trim())
            Dim fileFormat As Excel.XlFileFormat = If(FormatXLS.Checked, Excel.XlFileFormat.xlExcel8, Excel.XlFileFormat.xlOpenXMLWorkbook)
            Dim extension As String = If(FormatXLS.Checked, ".xls", ".xlsx")
            SetRunning(True)
            ProgressBar1.Maximum = CheckedListBox1.CheckedItems.Count
            ProgressBar1.Value = 0
            app.ScreenUpdating = False
            app.DisplayAlerts = False
            For Each sheetName As String In CheckedListBox1.CheckedItems
                If EventVar Then Exit For
                CType(book.Worksheets(sheetName), Excel.Worksheet).Copy()
                Dim copy As Excel.Workbook = app.ActiveWorkbook
                Dim fileName As String = If(mainName = "", sheetName, mainName & "_" & sheetName)
                copy.SaveAs(IO.Path.Combine(folder, fileName & extension), fileFormat)
                copy.Close(False)
                ProgressBar1.Value += 1
                Application.DoEvents()
            Next
            app.DisplayAlerts = True
            app.ScreenUpdating = True
            book.Activate()
            SetRunning()
        Catch Exs As Exception
            app.ScreenUpdating = True
            app.DisplayAlerts = True
            SetRunning()
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
