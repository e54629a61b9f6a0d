' Builds a formatted sheet in a new workbook of the shared Excel instance once the user confirms a
' prompt. The handler fills fixed cells, merges and formats the first row, copies that format onto
' the second row, then writes the final formulas. Screen updating and alerts are turned off while
' it works and turned back on at the end or in the error path.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub GenerateExcelReport(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TC_HF.LinkClicked

        Try
            ' Style 36 is a Yes/No box with a question icon; answering No leaves Excel untouched
            ' because no workbook has been created yet.
            If MsgBox("使用宏后，不能更改工作表名称，否则工具将无法使用，是否确定使用？", 36, "提示") = MsgBoxResult.No Then Exit Sub
            Dim table As Excel.Worksheet
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The sheet comes from ActiveSheet, so this relies on Workbooks.Add having just made
            ' the new workbook active.
            table = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            table.Range("A1").Value = "EVENT_SHEET_COPIED"
            table.Range("B2").Value = "●"
            table.Range("A3").Value = "ALTERED_SHEET_NAME"
            table.Range("H2").Value = 100
            table.Range("E1").Value = "TEXT_1"
            table.Range("D2").Formula = "FORMULA_1"
            table.Range("C2").Value = 100
            table.Range("F2").Value = "TEXT_2"
            table.Range("G2").Formula = 100
            table.Range("A2").Value = "TEXT_3"
            table.Range("G1").Formula = "FORMULA_2"
            table.Range("B3").Value = 100
            table.Range("C3").Value = "TEXT_4"
            table.Range("D3").Formula = 100
            table.Range("E3").Value = "TEXT_5"
            table.Range("F3").Formula = "FORMULA_3"
            table.Range("G3").Value = 100
            table.Range("H3").Value = "TEXT_6"
            table.Range("I3").Formula = 100
            table.Range("A4").Value = "TEXT_7"
            table.Range("B4").Formula = "FORMULA_4"
            table.Range("C4").Value = "TEXT_8"
            table.Range("D4").Formula = "FORMULA_5"
            table.Range("E4").Value = "TEXT_9"
            table.Range("F4").Value = "TEXT_10"
            table.Range("G4").Value = "TEXT_11"
            ' Alerts stay off through the merge and the paste; merging A1:I1 keeps only the
            ' upper-left value, so whatever was written to E1 and G1 is dropped without a prompt.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
            table.Rows.RowHeight = 30
            table.Columns(2).ColumnWidth = 13
            table.Columns(6).ColumnWidth = 13
            table.Range("A1:I1").Merge()
            table.Range("A1:I1").Copy()
            table.Range("A2:H2").PasteSpecial(Excel.XlPasteType.xlPasteFormats, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
            ' Ends copy mode so the copied range is no longer marked for pasting.
            ExcelTools.ExcelHelper.ExcelApp.CutCopyMode = False
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            ' These replace the 100 written earlier to G2, D3 and I3.
            table.Range("G2").Formula = "FORMULA_6"
            table.Range("D3").Formula = "FORMULA_7"
            table.Range("I3").Formula = "FORMULA_8"
            table.Range("A1:I1").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            table.Range("A2:H2").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            table.Range("A1:H1").Font.Bold = True
            table.Cells(6, 8).Font.Color = -16776961
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            table.Range("A1:I4").HorizontalAlignment = Excel.Constants.xlCenter '居中
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            table = Nothing
        Catch ex As System.Exception
            ' Restores both settings so the shared Excel instance is not left silent or frozen
            ' after a failure; the new workbook stays open.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
