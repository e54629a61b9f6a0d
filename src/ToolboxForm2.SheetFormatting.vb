' Creates a new workbook and fills its active sheet with a fixed seven-column table. Rows 1 to 3
' hold header labels. Rows 4 to 8 are data rows where F and G multiply the B×C and D×E pairs. Row
' 9 holds SUM totals, and rows 11 to 15 hold a label list. Formatting is applied after all values
' are written, and any exception goes to ExcelHelper.MsgErr.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm2
    Inherits System.Windows.Forms.Form

    Private Sub ApplySheetFormatting(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sht As Excel.Worksheet
        Try
            ' Screen updating is off during the many cell writes and is switched back on at the
            ' end of the Try block.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            ' Workbooks.Add makes the new workbook active, so ActiveSheet is its first sheet.
            sht = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            sht.Range("A1").Value = "序号"
            sht.Range("A2").Value = "图号"
            sht.Range("B2").Value = "零件名称"
            sht.Range("C2").Value = "名数"
            sht.Range("D2").Value = "时间"
            sht.Range("B3").Value = "设备编号"
            sht.Range("C3").Value = "长"
            sht.Range("D3").Value = "设备编号"
            sht.Range("E3").Value = "长"
            sht.Range("F3").Value = "设备编号"
            sht.Range("G3").Value = "长"
            sht.Range("A4").Value = "宽"
            sht.Range("B4").Value = 120
            sht.Range("C4").Value = 10000
            sht.Range("D4").Value = 95
            sht.Range("E4").Value = 8800
            ' F and G are live products, e.g. F4 = 120 × 10000 = 1,200,000 and G4 = 95 × 8800 =
            ' 836,000.
            sht.Range("F4").Formula = "=B4*C4"
            sht.Range("G4").Formula = "=D4*E4"
            sht.Range("A5").Value = "高"
            sht.Range("B5").Value = 134
            sht.Range("C5").Value = 13000
            sht.Range("D5").Value = 88
            sht.Range("E5").Value = 7900
            sht.Range("F5").Formula = "=B5*C5"
            sht.Range("G5").Formula = "=D5*E5"
            sht.Range("A6").Value = "JBL-1-1"
            sht.Range("B6").Value = 150
            sht.Range("C6").Value = 20000
            sht.Range("D6").Value = 106
            sht.Range("E6").Value = 12000
            sht.Range("F6").Formula = "=B6*C6"
            sht.Range("G6").Formula = "=D6*E6"
            sht.Range("A7").Value = "再生系统"
            sht.Range("B7").Value = 170
            sht.Range("C7").Value = 19000
            sht.Range("D7").Value = 77
            sht.Range("E7").Value = 8900
            sht.Range("F7").Formula = "=B7*C7"
            sht.Range("G7").Formula = "=D7*E7"
            sht.Range("A8").Value = "碳"
            sht.Range("B8").Value = 200
            sht.Range("C8").Value = 30000
            sht.Range("D8").Value = 125
            sht.Range("E8").Value = 15000
            sht.Range("F8").Formula = "=B8*C8"
            sht.Range("G8").Formula = "=D8*E8"
            sht.Range("A9").Value = "安装"
            ' Row 9 totals rows 4 to 8 per column, e.g. B9 = 120+134+150+170+200 = 774.
            sht.Range("B9").Formula = "=SUM(B4:B8)"
            sht.Range("C9").Formula = "=SUM(C4:C8)"
            sht.Range("D9").Formula = "=SUM(D4:D8)"
            sht.Range("E9").Formula = "=SUM(E4:E8)"
            sht.Range("F9").Formula = "=SUM(F4:F8)"
            sht.Range("G9").Formula = "=SUM(G4:G8)"
            sht.Range("A11").Value = "夹"
            sht.Range("A12").Value = "紧固"
            sht.Range("A13").Value = "螺钉"
            sht.Range("A14").Value = "螺母"
            sht.Range("A15").Value = "垫圈"
            sht.Range("A1:G1").Merge()
            ' Borders cover rows 2 to 9 only, leaving the title row and the label list unboxed.
            sht.Range("A2:G9").Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            sht.Rows.RowHeight = 20
            ' This runs after the sheet-wide height of 20, so the taller title row keeps its 28.
            sht.Rows(1).RowHeight = 28
            ' Cells(1) is A1, the anchor cell of the merged A1:G1 title.
            sht.Cells(1).Font.Size = 18
            sht.Cells.HorizontalAlignment = Excel.Constants.xlCenter
            ' This must follow the sheet-wide centering, or rows 11 to 15 would stay centered.
            sht.Rows("11:15").HorizontalAlignment = Excel.Constants.xlLeft
            sht.Range("A2:G3").Interior.ColorIndex = 19
            sht.Range("A9:G9").Interior.ColorIndex = 20
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            sht = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch er As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
