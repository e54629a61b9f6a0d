' Builds a new sample worksheet in the shared Excel instance when Button4 is clicked, then formats
' it and keeps its top row in view. Cell addresses and text values are read from string resources,
' while the numbers are literals written to resource-supplied addresses. All work goes through
' ExcelHelper.ExcelApp, relying on its active sheet and active window being those of the workbook
' just added. Any failure stops the routine and is reported through ExcelHelper.MsgErr.
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm29
    Inherits Form

    Private Sub BuildFormattedSheet(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Sheet As Excel.Worksheet
        Try
            ' Adding a workbook makes it active, so the ActiveSheet read on the next line is a
            ' sheet of this new workbook; reversing these two lines would write into whatever
            ' sheet was active before.
            ExcelHelper.ExcelApp.Workbooks.Add()
            Sheet = ExcelHelper.ExcelApp.ActiveSheet
            ' From here the writes alternate between a text value and a numeric literal. Because
            ' every address comes from a resource, relocating a cell means changing the resource,
            ' not this code.
            Sheet.Range(ResourceLoader.StringResources.GetString(8260)).Value = ResourceLoader.StringResources.GetString(28464)
            Sheet.Range(ResourceLoader.StringResources.GetString(28484)).Value = GetStringResource(28492)
            Sheet.Range(ResourceLoader.StringResources.GetString(28516)).Value = ResourceLoader.StringResources.GetString(28524)
            Sheet.Range(ResourceLoader.StringResources.GetString(28540)).Value = 38500
            Sheet.Range(ResourceLoader.StringResources.GetString(8166)).Value = ResourceLoader.StringResources.GetString(28548)
            Sheet.Range(GetStringResource(8174)).Value = 50000
            Sheet.Range(ResourceLoader.StringResources.GetString(7818)).Value = ResourceLoader.StringResources.GetString(28568)
            Sheet.Range(GetStringResource(7834)).Value = 80073
            Sheet.Range(ResourceLoader.StringResources.GetString(8286)).Value = GetStringResource(28588)
            Sheet.Range(ResourceLoader.StringResources.GetString(8302)).Value = 180020
            Sheet.Range(GetStringResource(8512)).Value = GetStringResource(28606)
            Sheet.Range(GetStringResource(8528)).Value = 141000
            Sheet.Range(GetStringResource(8738)).Value = ResourceLoader.StringResources.GetString(28622)
            Sheet.Range(GetStringResource(8754)).Value = 56849.23
            Sheet.Range(ResourceLoader.StringResources.GetString(8964)).Value = GetStringResource(28644)
            Sheet.Range(GetStringResource(8980)).Value = 108020
            Sheet.Range(GetStringResource(9190)).Value = ResourceLoader.StringResources.GetString(28662)
            Sheet.Range(ResourceLoader.StringResources.GetString(9206)).Value = 29000
            Sheet.Range(GetStringResource(28674)).Value = ResourceLoader.StringResources.GetString(28684)
            Sheet.Range(ResourceLoader.StringResources.GetString(28702)).Value = 529600
            Sheet.Range(GetStringResource(28712)).Value = ResourceLoader.StringResources.GetString(28722)
            Sheet.Range(ResourceLoader.StringResources.GetString(28740)).Value = 2856000
            Sheet.Range(ResourceLoader.StringResources.GetString(28750)).Value = GetStringResource(28760)
            Sheet.Range(ResourceLoader.StringResources.GetString(28780)).Value = 137500
            Sheet.Range(GetStringResource(28790)).Value = GetStringResource(28800)
            Sheet.Range(GetStringResource(28814)).Value = 986
            Sheet.Range(GetStringResource(28824)).Value = ResourceLoader.StringResources.GetString(28834)
            Sheet.Range(GetStringResource(28848)).Value = 35600
            Sheet.Range(GetStringResource(28858)).Value = ResourceLoader.StringResources.GetString(28868)
            Sheet.Range(ResourceLoader.StringResources.GetString(28884)).Value = 77600
            Sheet.Range(GetStringResource(28894)).Value = GetStringResource(28904)
            Sheet.Range(ResourceLoader.StringResources.GetString(28916)).Value = 50900
            ' Width and height are set on every column and row of the sheet, not just the filled
            ' cells.
            Sheet.Columns.ColumnWidth = 21
            Sheet.Rows.RowHeight = 25
            ' The bordered range and the filled range are both resource addresses, so their extent
            ' is fixed there.
            Sheet.Range(ResourceLoader.StringResources.GetString(28926)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            Sheet.Range(ResourceLoader.StringResources.GetString(28942)).Interior.ColorIndex = 17
            ' Only columns 1 and 2 get an alignment; other columns keep Excel's default.
            Sheet.Columns(1).HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlCenter
            Sheet.Columns(2).HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlRight
            ' The remaining steps act on the active window, not on the sheet reference.
            Sheet = Nothing
            ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            SetSplitRow(ExcelHelper.ExcelApp.ActiveWindow, 1)
            ' Excel freezes panes at the window's current split, so the split from SetSplitRow
            ' must come first.
            ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True
        Catch ex As Exception
            ' The error is shown and swallowed, and a workbook added before the failure stays open
            ' and partly filled.
            ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
