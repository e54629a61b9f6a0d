' Builds a new Excel workbook from a link click and fills its active sheet with fixed labels,
' numbers, formulas and formatting. Every cell address, text value, formula and property name
' comes from a string table by numeric id, fetched either through
' ResourceLoader.StringResources.GetString or through GetResourceString. The selected tab of
' TabControl1 chooses between two header layouts, and the rest of the sheet is shared. Screen
' updating is off while the sheet is built, and the window is split and frozen at the end.
Imports ExcelTools
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs entirely inside one Try, so a failure at any step ends with ExcelHelper.MsgErr, and the
    ''' workbook stays open with whatever had been written up to that point.
    ''' </summary>
    Private Sub OnBuildLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Declared outside the Try so it stays in scope for the whole build; it is cleared before
        ' the window-level settings at the end.
        Dim sheet As Excel.Worksheet
        Try
            ' Turning screen updating off keeps Excel from redrawing after each of the many
            ' single-cell writes below; it is switched back on only after the last window setting
            ' succeeds.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' True only when the first tab (index 0) is selected; this one flag picks the header
            ' layout and the extra row and range formatting further down.
            Dim isFirstTab As Boolean = CBool(IIf(TabControl1.SelectedIndex = 0, True, False))
            ' Workbooks.Add makes the new workbook active, so ActiveSheet on the next line is a
            ' sheet of that workbook; swapping these two lines would format whatever sheet was
            ' active before.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            sheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            sheet.Name = ResourceLoader.StringResources.GetString(7700)
            ' Every row gets height 24 first, so the single-row setting on the next line overrides
            ' it for row 1 only.
            sheet.Rows.RowHeight = 24
            ' Late-bound assignment: the property of row 1 whose name is stored under id 7710 is
            ' set to 30.
            CallByName(sheet.Rows(1), ResourceLoader.StringResources.GetString(7710), CallType.Let, 30)
            ' Sets size 10 for every cell before the override on the next line, which touches only
            ' the first cell.
            sheet.Cells.Font.Size = 10
            ' Reads the child object named by id 7732 from the first cell, then sets that object's
            ' property named by id 7744 to 20.
            CallByName(CallByName(sheet.Cells(1), ResourceLoader.StringResources.GetString(7732), CallType.Get), ResourceLoader.StringResources.GetString(7744), CallType.Let, 20)
            ' A default number format goes on all cells first, so the narrower format on the next
            ' line wins for range 7780.
            sheet.Cells.NumberFormatLocal = GetResourceString(7756)
            ' Range 7780 is the cell that later receives Now, so its format is in place before the
            ' timestamp is written.
            sheet.Range(ResourceLoader.StringResources.GetString(7780)).NumberFormatLocal = ResourceLoader.StringResources.GetString(7788)
            ' Applies to the active window, which after Workbooks.Add shows the new workbook.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ' First-tab layout: the text from id 7826 goes into range 7818, and ranges 8060 and
            ' 8084 are filled only in this branch.
            If isFirstTab Then
                sheet.Range(GetResourceString(7818)).Value = ResourceLoader.StringResources.GetString(7826)
                sheet.Range(ResourceLoader.StringResources.GetString(7834)).Value = GetResourceString(7842)
                sheet.Range(GetResourceString(7854)).Value = ResourceLoader.StringResources.GetString(7862)
                sheet.Range(ResourceLoader.StringResources.GetString(7874)).Value = GetResourceString(7882)
                sheet.Range(ResourceLoader.StringResources.GetString(7894)).Value = GetResourceString(7902)
                sheet.Range(ResourceLoader.StringResources.GetString(7914)).Value = GetResourceString(7922)
                sheet.Range(ResourceLoader.StringResources.GetString(7938)).Value = ResourceLoader.StringResources.GetString(7946)
                sheet.Range(GetResourceString(7958)).Value = GetResourceString(7966)
                sheet.Range(ResourceLoader.StringResources.GetString(7978)).Value = ResourceLoader.StringResources.GetString(7986)
                sheet.Range(GetResourceString(8000)).Value = ResourceLoader.StringResources.GetString(8008)
                sheet.Range(GetResourceString(8020)).Value = ResourceLoader.StringResources.GetString(8028)
                sheet.Range(GetResourceString(8040)).Value = GetResourceString(8048)
                sheet.Range(GetResourceString(8060)).Value = GetResourceString(8068)
                sheet.Range(GetResourceString(8084)).Value = ResourceLoader.StringResources.GetString(8092)
                sheet.Range(GetResourceString(8104)).Value = GetResourceString(8112)
                sheet.Range(ResourceLoader.StringResources.GetString(8126)).Value = ResourceLoader.StringResources.GetString(8134)
                sheet.Range(ResourceLoader.StringResources.GetString(8146)).Value = ResourceLoader.StringResources.GetString(8154)
            Else
                ' Second-tab layout: the same 7826 text goes into range 8166 instead, and ranges
                ' 8174 to 8240 are filled only here, one of them with the 8092 text that the first
                ' layout puts in range 8084. From the next line on, the same range and value ids
                ' as the first layout are written, minus 8060 and 8084.
                sheet.Range(GetResourceString(8166)).Value = GetResourceString(7826)
                sheet.Range(ResourceLoader.StringResources.GetString(8174)).Value = ResourceLoader.StringResources.GetString(8182)
                sheet.Range(ResourceLoader.StringResources.GetString(8194)).Value = GetResourceString(8202)
                sheet.Range(ResourceLoader.StringResources.GetString(8214)).Value = ResourceLoader.StringResources.GetString(8222)
                sheet.Range(ResourceLoader.StringResources.GetString(8232)).Value = ResourceLoader.StringResources.GetString(8092)
                sheet.Range(GetResourceString(8240)).Value = ResourceLoader.StringResources.GetString(8248)
                sheet.Range(GetResourceString(7834)).Value = ResourceLoader.StringResources.GetString(7842)
                sheet.Range(GetResourceString(7854)).Value = GetResourceString(7862)
                sheet.Range(GetResourceString(7874)).Value = GetResourceString(7882)
                sheet.Range(GetResourceString(7894)).Value = ResourceLoader.StringResources.GetString(7902)
                sheet.Range(ResourceLoader.StringResources.GetString(7914)).Value = ResourceLoader.StringResources.GetString(7922)
                sheet.Range(GetResourceString(7938)).Value = GetResourceString(7946)
                sheet.Range(ResourceLoader.StringResources.GetString(7958)).Value = ResourceLoader.StringResources.GetString(7966)
                sheet.Range(ResourceLoader.StringResources.GetString(7978)).Value = ResourceLoader.StringResources.GetString(7986)
                sheet.Range(GetResourceString(8000)).Value = GetResourceString(8008)
                sheet.Range(GetResourceString(8020)).Value = ResourceLoader.StringResources.GetString(8028)
                sheet.Range(ResourceLoader.StringResources.GetString(8040)).Value = GetResourceString(8048)
                sheet.Range(GetResourceString(8104)).Value = ResourceLoader.StringResources.GetString(8112)
                sheet.Range(ResourceLoader.StringResources.GetString(8126)).Value = ResourceLoader.StringResources.GetString(8134)
                sheet.Range(GetResourceString(8146)).Value = GetResourceString(8154)
            End If
            ' From here on both layouts share the same content, written after the branch-specific
            ' header cells.
            sheet.Range(GetResourceString(8260)).Value = ResourceLoader.StringResources.GetString(8268)
            ' Now is written as a date-time value; its display comes from the format set on range
            ' 7780 above.
            sheet.Range(ResourceLoader.StringResources.GetString(7780)).Value = Now
            ' Starts the first of four blocks with the same shape: five numbers, a formula, four
            ' numbers, a formula, then one number and a formula. Across blocks the first number
            ' goes 1000, 2000, 3000, 4000, and the fifth always equals the first.
            sheet.Range(GetResourceString(8286)).Value = GetResourceString(8294)
            sheet.Range(ResourceLoader.StringResources.GetString(8302)).Value = 1000
            sheet.Range(ResourceLoader.StringResources.GetString(8310)).Value = 150
            sheet.Range(ResourceLoader.StringResources.GetString(8318)).Value = 500
            sheet.Range(ResourceLoader.StringResources.GetString(8326)).Value = 3625.36
            sheet.Range(ResourceLoader.StringResources.GetString(8334)).Value = 1000
            sheet.Range(ResourceLoader.StringResources.GetString(8342)).Formula = ResourceLoader.StringResources.GetString(8350)
            sheet.Range(GetResourceString(8376)).Value = 600
            sheet.Range(ResourceLoader.StringResources.GetString(8384)).Value = 1000
            sheet.Range(ResourceLoader.StringResources.GetString(8392)).Value = 300
            sheet.Range(ResourceLoader.StringResources.GetString(8400)).Value = 156.79
            sheet.Range(GetResourceString(8408)).Formula = ResourceLoader.StringResources.GetString(8416)
            ' In this block the single value before the last formula is 0; the later blocks use
            ' 102.86, 199.16 and 235.46 in the same position.
            sheet.Range(GetResourceString(8442)).Value = 0
            sheet.Range(GetResourceString(8450)).Formula = GetResourceString(8458)
            ' Second block: the same shape as the first, headed by two text cells and starting at
            ' 2000.
            sheet.Range(ResourceLoader.StringResources.GetString(8480)).Value = GetResourceString(8488)
            sheet.Range(ResourceLoader.StringResources.GetString(8512)).Value = ResourceLoader.StringResources.GetString(8520)
            sheet.Range(ResourceLoader.StringResources.GetString(8528)).Value = 2000
            sheet.Range(GetResourceString(8536)).Value = 160
            sheet.Range(ResourceLoader.StringResources.GetString(8544)).Value = 1000
            sheet.Range(GetResourceString(8552)).Value = 5725.36
            sheet.Range(ResourceLoader.StringResources.GetString(8560)).Value = 2000
            sheet.Range(GetResourceString(8568)).Formula = GetResourceString(8576)
            sheet.Range(GetResourceString(8602)).Value = 700
            sheet.Range(ResourceLoader.StringResources.GetString(8610)).Value = 1100
            sheet.Range(ResourceLoader.StringResources.GetString(8618)).Value = 400
            sheet.Range(GetResourceString(8626)).Value = 256.79
            sheet.Range(ResourceLoader.StringResources.GetString(8634)).Formula = GetResourceString(8642)
            sheet.Range(GetResourceString(8668)).Value = 102.86
            sheet.Range(ResourceLoader.StringResources.GetString(8676)).Formula = ResourceLoader.StringResources.GetString(8684)
            ' Third block: headed by two text cells, starting at 3000.
            sheet.Range(ResourceLoader.StringResources.GetString(8706)).Value = GetResourceString(8714)
            sheet.Range(ResourceLoader.StringResources.GetString(8738)).Value = ResourceLoader.StringResources.GetString(8746)
            sheet.Range(GetResourceString(8754)).Value = 3000
            sheet.Range(ResourceLoader.StringResources.GetString(8762)).Value = 170
            sheet.Range(ResourceLoader.StringResources.GetString(8770)).Value = 1500
            sheet.Range(GetResourceString(8778)).Value = 6825.36
            sheet.Range(GetResourceString(8786)).Value = 3000
            sheet.Range(ResourceLoader.StringResources.GetString(8794)).Formula = GetResourceString(8802)
            sheet.Range(ResourceLoader.StringResources.GetString(8828)).Value = 800
            sheet.Range(GetResourceString(8836)).Value = 1200
            sheet.Range(GetResourceString(8844)).Value = 500
            sheet.Range(GetResourceString(8852)).Value = 356.79
            sheet.Range(GetResourceString(8860)).Formula = GetResourceString(8868)
            sheet.Range(ResourceLoader.StringResources.GetString(8894)).Value = 199.16
            sheet.Range(ResourceLoader.StringResources.GetString(8902)).Formula = GetResourceString(8910)
            ' Fourth block: headed by two text cells, starting at 4000.
            sheet.Range(ResourceLoader.StringResources.GetString(8932)).Value = ResourceLoader.StringResources.GetString(8940)
            sheet.Range(ResourceLoader.StringResources.GetString(8964)).Value = GetResourceString(8972)
            sheet.Range(ResourceLoader.StringResources.GetString(8980)).Value = 4000
            sheet.Range(GetResourceString(8988)).Value = 180
            sheet.Range(GetResourceString(8996)).Value = 2000
            sheet.Range(ResourceLoader.StringResources.GetString(9004)).Value = 5925.36
            sheet.Range(ResourceLoader.StringResources.GetString(9012)).Value = 4000
            sheet.Range(GetResourceString(9020)).Formula = GetResourceString(9028)
            sheet.Range(ResourceLoader.StringResources.GetString(9054)).Value = 900
            sheet.Range(GetResourceString(9062)).Value = 1300
            sheet.Range(GetResourceString(9070)).Value = 600
            sheet.Range(ResourceLoader.StringResources.GetString(9078)).Value = 456.79
            sheet.Range(GetResourceString(9086)).Formula = ResourceLoader.StringResources.GetString(9094)
            sheet.Range(GetResourceString(9120)).Value = 235.46
            sheet.Range(ResourceLoader.StringResources.GetString(9128)).Formula = ResourceLoader.StringResources.GetString(9136)
            ' After two text cells, the formulas on the following lines fill their cells, each
            ' with its formula text taken from the string table.
            sheet.Range(GetResourceString(9158)).Value = GetResourceString(9166)
            sheet.Range(GetResourceString(9190)).Value = ResourceLoader.StringResources.GetString(9198)
            sheet.Range(ResourceLoader.StringResources.GetString(9206)).Formula = GetResourceString(9214)
            sheet.Range(ResourceLoader.StringResources.GetString(9240)).Formula = ResourceLoader.StringResources.GetString(9248)
            sheet.Range(ResourceLoader.StringResources.GetString(9274)).Formula = ResourceLoader.StringResources.GetString(9282)
            sheet.Range(GetResourceString(9308)).Formula = ResourceLoader.StringResources.GetString(9316)
            sheet.Range(GetResourceString(9342)).Formula = ResourceLoader.StringResources.GetString(9350)
            sheet.Range(ResourceLoader.StringResources.GetString(9376)).Formula = ResourceLoader.StringResources.GetString(9384)
            sheet.Range(ResourceLoader.StringResources.GetString(9410)).Formula = GetResourceString(9418)
            sheet.Range(ResourceLoader.StringResources.GetString(9444)).Formula = ResourceLoader.StringResources.GetString(9452)
            sheet.Range(ResourceLoader.StringResources.GetString(9478)).Formula = GetResourceString(9486)
            sheet.Range(GetResourceString(9512)).Formula = ResourceLoader.StringResources.GetString(9520)
            sheet.Range(ResourceLoader.StringResources.GetString(9546)).Formula = GetResourceString(9554)
            sheet.Range(ResourceLoader.StringResources.GetString(9580)).Formula = ResourceLoader.StringResources.GetString(9588)
            sheet.Range(ResourceLoader.StringResources.GetString(9614)).Formula = ResourceLoader.StringResources.GetString(9622)
            ' TintAndShade runs from -1 (darkest) to 1 (lightest), so 0.3999 gives a lighter
            ' version of accent color 4 as the fill.
            sheet.Range(ResourceLoader.StringResources.GetString(9648)).Interior.ThemeColor = Excel.XlThemeColor.xlThemeColorAccent4
            sheet.Range(ResourceLoader.StringResources.GetString(9648)).Interior.TintAndShade = 0.399975585192419
            ' The same kind of fill with accent color 1 at 0.7999, which is lighter still.
            sheet.Range(ResourceLoader.StringResources.GetString(9662)).Interior.ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
            sheet.Range(ResourceLoader.StringResources.GetString(9662)).Interior.TintAndShade = 0.799981688894314
            ' Merges one range into a single cell; the second layout merges a further range at the
            ' end.
            sheet.Range(ResourceLoader.StringResources.GetString(9694)).Merge()
            sheet.Range(ResourceLoader.StringResources.GetString(9708)).Font.Bold = True
            ' Draws continuous borders on every edge inside and around the range.
            sheet.Range(ResourceLoader.StringResources.GetString(9752)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            ' Sets the column property named by id 9766 to 5 for column 1, then to 9 and 11 for
            ' the two columns named by ids 9792 and 9802.
            CallByName(sheet.Columns(1), GetResourceString(9766), CallType.Let, 5)
            CallByName(sheet.Columns(GetResourceString(9792)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 9)
            CallByName(sheet.Columns(GetResourceString(9802)), ResourceLoader.StringResources.GetString(9766), CallType.Let, 11)
            ' Row 3 gets the property named by id 9808 set to True only in the first layout.
            If isFirstTab Then
                CallByName(sheet.Rows(3), ResourceLoader.StringResources.GetString(9808), CallType.Let, True)
            End If
            ' The property named by id 9834 is set to Excel's center constant, both for the rows
            ' named by id 9824 and for column 1.
            CallByName(sheet.Rows(ResourceLoader.StringResources.GetString(9824)), ResourceLoader.StringResources.GetString(9834), CallType.Let, Microsoft.Office.Core.XlConstants.xlCenter)
            CallByName(sheet.Columns(1), ResourceLoader.StringResources.GetString(9834), CallType.Let, Microsoft.Office.Core.XlConstants.xlCenter)
            ' Second layout only: range 8166, which holds the 7826 text in this layout, and range
            ' 9876 get the same two fills used above, plus one extra merge and a border block.
            If Not isFirstTab Then
                sheet.Range(ResourceLoader.StringResources.GetString(9876)).Interior.ThemeColor = Excel.XlThemeColor.xlThemeColorAccent4
                sheet.Range(ResourceLoader.StringResources.GetString(9876)).Interior.TintAndShade = 0.399975585192419
                sheet.Range(ResourceLoader.StringResources.GetString(8166)).Interior.ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
                sheet.Range(GetResourceString(8166)).Interior.TintAndShade = 0.799981688894314
                sheet.Range(GetResourceString(9890)).Merge()
                sheet.Range(ResourceLoader.StringResources.GetString(9964)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            End If
            ' Drops the local reference to the sheet; the remaining steps reach Excel only through
            ' ActiveWindow.
            sheet = Nothing
            ' The split is set to one column and four rows before FreezePanes, so the freeze keeps
            ' column 1 and rows 1 to 4 in view while scrolling.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.SplitColumn = 1
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.SplitRow = 4
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True
            ' Reached only when every write above succeeded.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ' Catches any exception from Excel or the string lookups; the exception itself is not
            ' passed to MsgErr.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
