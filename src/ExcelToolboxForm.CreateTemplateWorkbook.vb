' Builds a three-sheet template workbook in the Excel application held by
' ExcelTools.ExcelHelper.ExcelApp. The click handler turns off screen updating, adds a workbook,
' forces its sheet count to exactly three, and sets one resource-named property on each sheet. It
' then fills, borders and formats the sheets in order. Every cell address, value and late-bound
' member name comes from a resource lookup by number, so the template's layout lives in the
' resource entries rather than in this code. Any exception is caught and handed to
' ExcelHelper.RestoreExcelState instead of being reported.
Imports Microsoft.Office.Interop
Partial Public Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is read from sender or e; all input comes from resources and the shared Excel
    ''' application. A successful run ends with an information message box, while a failed run ends
    ''' silently after RestoreExcelState.
    ''' </summary>
    Private Sub CreateTemplateWorkbook_Click(sender As Object, e As EventArgs)
        ' These are typed as Excel._Worksheet, so Range, Rows and Columns bind early. Each
        ' variable is set to Nothing once its sheet is finished, which drops the reference before
        ' the next sheet is built.
        Dim sheet1 As Excel._Worksheet
        Dim sheet2 As Excel._Worksheet
        Dim sheet3 As Excel._Worksheet
        Dim newWorkbook As Excel.Workbook
        Try
            ' Screen updating is switched off before the many single-cell writes so Excel does not
            ' redraw after each one. It is switched back on only at the end of the success path;
            ' on failure that is left to RestoreExcelState in the Catch.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The number of sheets a new workbook starts with depends on Excel's own setting. That
            ' is why the two loops below normalise the count instead of assuming it.
            newWorkbook = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            Dim currentSheet As Excel._Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel._Worksheet)
            ' Alerts stay off only while sheets are trimmed, added and given their property, so no
            ' Excel prompt blocks those calls. They are turned back on right after the third
            ' sheet's property is set.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
            ' While more than three sheets exist, a resource-named method is invoked on the last
            ' sheet, the one at index Count. The loop ends only if that call lowers the count. For
            ' example, a workbook that starts with 5 sheets goes through the loop twice.
            Do While GetSheetsCount(newWorkbook.Worksheets) > 3
                CallByName(newWorkbook.Worksheets(newWorkbook.Worksheets.Count), ResourceLoader.StringResources.GetString(53062), CallType.Method)
            Loop
            ' This pads a short workbook up to three sheets. A workbook that starts with 1 sheet
            ' gets two Add calls. After both loops, indexes 1 to 3 are the only valid sheet
            ' positions used below.
            Do While GetSheetsCount(newWorkbook.Worksheets) < 3
                newWorkbook.Worksheets.Add()
            Loop
            ' The same resource-named property is assigned on each sheet through CallType.Let. The
            ' values for sheets 2 and 3 come from entries 160530 and 160538, and those same
            ' entries are also written into several cells on the first sheet below. Editing either
            ' entry therefore changes both places.
            CallByName(newWorkbook.Worksheets(1), ResourceLoader.StringResources.GetString(11956), CallType.Let, ResourceLoader.StringResources.GetString(160478))
            CallByName(newWorkbook.Worksheets(2), ResourceLoader.StringResources.GetString(11956), CallType.Let, GetResourceObject(160530))
            CallByName(newWorkbook.Worksheets(3), ResourceLoader.StringResources.GetString(11956), CallType.Let, GetResourceObject(160538))
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True

            ' The first sheet is filled one cell at a time. Each address and each value is a
            ' separate resource lookup, so adding a cell means adding a pair of resource entries.
            sheet1 = CType(newWorkbook.Worksheets(1), Excel._Worksheet)
            sheet1.Range(GetResourceObject(8260)).Value = GetResourceObject(160454)
            sheet1.Range(ResourceLoader.StringResources.GetString(28484)).Value = ResourceLoader.StringResources.GetString(160466)
            sheet1.Range(GetResourceObject(116102)).Value = GetResourceObject(160546)
            sheet1.Range(ResourceLoader.StringResources.GetString(116122)).Value = GetResourceObject(160556)
            sheet1.Range(ResourceLoader.StringResources.GetString(113636)).Value = GetResourceObject(160564)
            sheet1.Range(ResourceLoader.StringResources.GetString(116150)).Value = ResourceLoader.StringResources.GetString(88356)
            sheet1.Range(GetResourceObject(116168)).Value = GetResourceObject(160578)
            sheet1.Range(GetResourceObject(28540)).Value = ResourceLoader.StringResources.GetString(160530)
            sheet1.Range(ResourceLoader.StringResources.GetString(31820)).Value = ResourceLoader.StringResources.GetString(160590)
            sheet1.Range(ResourceLoader.StringResources.GetString(31836)).Value = ResourceLoader.StringResources.GetString(160598)
            sheet1.Range(ResourceLoader.StringResources.GetString(88848)).Value = ResourceLoader.StringResources.GetString(160606)
            ' CDbl parses the resource text using the current culture, so the cell receives a
            ' number rather than text. Text that cannot be parsed throws and jumps to the Catch,
            ' leaving the workbook only partly filled.
            sheet1.Range(GetResourceObject(88168)).Value = CDbl(ResourceLoader.StringResources.GetString(160618))
            sheet1.Range(ResourceLoader.StringResources.GetString(8174)).Value = ResourceLoader.StringResources.GetString(160530)
            sheet1.Range(ResourceLoader.StringResources.GetString(31906)).Value = ResourceLoader.StringResources.GetString(160638)
            sheet1.Range(ResourceLoader.StringResources.GetString(31914)).Value = ResourceLoader.StringResources.GetString(160646)
            sheet1.Range(ResourceLoader.StringResources.GetString(88864)).Value = GetResourceObject(160654)
            sheet1.Range(GetResourceObject(88282)).Value = CDbl(CStr(GetResourceObject(160662)))
            sheet1.Range(ResourceLoader.StringResources.GetString(7834)).Value = ResourceLoader.StringResources.GetString(160530)
            sheet1.Range(ResourceLoader.StringResources.GetString(7854)).Value = ResourceLoader.StringResources.GetString(160684)
            sheet1.Range(GetResourceObject(7874)).Value = GetResourceObject(160692)
            sheet1.Range(ResourceLoader.StringResources.GetString(7894)).Value = ResourceLoader.StringResources.GetString(160700)
            sheet1.Range(ResourceLoader.StringResources.GetString(7914)).Value = CDbl(CStr(GetResourceObject(160712)))
            sheet1.Range(GetResourceObject(8528)).Value = GetResourceObject(160538)
            sheet1.Range(ResourceLoader.StringResources.GetString(8536)).Value = ResourceLoader.StringResources.GetString(160590)
            sheet1.Range(ResourceLoader.StringResources.GetString(8544)).Value = ResourceLoader.StringResources.GetString(160598)
            sheet1.Range(GetResourceObject(8552)).Value = ResourceLoader.StringResources.GetString(160732)
            sheet1.Range(ResourceLoader.StringResources.GetString(8568)).Value = ResourceLoader.StringResources.GetString(160744)
            sheet1.Range(ResourceLoader.StringResources.GetString(8754)).Value = ResourceLoader.StringResources.GetString(160538)
            sheet1.Range(ResourceLoader.StringResources.GetString(8762)).Value = GetResourceObject(160638)
            sheet1.Range(GetResourceObject(8770)).Value = ResourceLoader.StringResources.GetString(160646)
            sheet1.Range(ResourceLoader.StringResources.GetString(8778)).Value = ResourceLoader.StringResources.GetString(160760)
            sheet1.Range(ResourceLoader.StringResources.GetString(8794)).Value = ResourceLoader.StringResources.GetString(160768)
            sheet1.Range(GetResourceObject(8980)).Value = GetResourceObject(160538)
            sheet1.Range(GetResourceObject(8988)).Value = GetResourceObject(160784)
            sheet1.Range(ResourceLoader.StringResources.GetString(8996)).Value = GetResourceObject(160794)
            sheet1.Range(GetResourceObject(9004)).Value = GetResourceObject(160802)
            sheet1.Range(GetResourceObject(9020)).Value = ResourceLoader.StringResources.GetString(160814)
            ' This cell gets the workbook's own name as Excel assigned it at Add, since the
            ' workbook has not been saved under another name.
            sheet1.Range(ResourceLoader.StringResources.GetString(160830)).Value = newWorkbook.Name
            ' Every row on the sheet is set to a height of 22 points, not just the filled ones.
            sheet1.Rows.RowHeight = 22
            ' A continuous border is drawn only on the single resource-defined range. Cells
            ' written outside that range get no border.
            sheet1.Range(ResourceLoader.StringResources.GetString(160856)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            ' AutoFit runs after all values are in place, so the column widths follow the content
            ' written above. The other two sheets use a fixed width of 12 instead.
            sheet1.Columns.AutoFit()
            ' The property is set late-bound, by a resource-supplied name, on the whole of row 1,
            ' with xlCenter as its value.
            CallByName(sheet1.Rows(1), ResourceLoader.StringResources.GetString(9834), CallType.Let, Excel.Constants.xlCenter)
            ' The inner CallByName reads a sub-object of row 1 by name, and the outer one sets a
            ' property on that object to True. Both member names come from resources.
            CallByName(CallByName(sheet1.Rows(1), CStr(GetResourceObject(7732)), CallType.Get), CStr(GetResourceObject(88546)), CallType.Let, True)
            ' The sheet must be active before the gridline change. DisplayGridlines belongs to the
            ' window and affects the sheet currently shown in it, so reversing these two lines
            ' would change the wrong sheet.
            sheet1.Activate()
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            sheet1 = Nothing

            ' The second sheet follows the same pattern as the first, but its heading formatting
            ' covers rows 1 and 2, and only row 2 gets the centring value.
            sheet2 = CType(newWorkbook.Worksheets(2), Excel._Worksheet)
            sheet2.Range(ResourceLoader.StringResources.GetString(28484)).Value = ResourceLoader.StringResources.GetString(160870)
            sheet2.Range(ResourceLoader.StringResources.GetString(28516)).Value = GetResourceObject(160546)
            sheet2.Range(ResourceLoader.StringResources.GetString(28540)).Value = GetResourceObject(160556)
            sheet2.Range(ResourceLoader.StringResources.GetString(31820)).Value = ResourceLoader.StringResources.GetString(160564)
            sheet2.Range(ResourceLoader.StringResources.GetString(31836)).Value = ResourceLoader.StringResources.GetString(88356)
            sheet2.Range(ResourceLoader.StringResources.GetString(8166)).Value = ResourceLoader.StringResources.GetString(160590)
            sheet2.Range(ResourceLoader.StringResources.GetString(8174)).Value = ResourceLoader.StringResources.GetString(160598)
            sheet2.Range(ResourceLoader.StringResources.GetString(31906)).Value = ResourceLoader.StringResources.GetString(160606)
            sheet2.Range(ResourceLoader.StringResources.GetString(31914)).Value = CDbl(CStr(GetResourceObject(160894)))
            sheet2.Range(ResourceLoader.StringResources.GetString(7818)).Value = GetResourceObject(160638)
            sheet2.Range(ResourceLoader.StringResources.GetString(7834)).Value = ResourceLoader.StringResources.GetString(160646)
            sheet2.Range(ResourceLoader.StringResources.GetString(7854)).Value = ResourceLoader.StringResources.GetString(160654)
            sheet2.Range(ResourceLoader.StringResources.GetString(7874)).Value = CDbl(CStr(GetResourceObject(160662)))
            sheet2.Range(ResourceLoader.StringResources.GetString(8286)).Value = ResourceLoader.StringResources.GetString(160684)
            sheet2.Range(ResourceLoader.StringResources.GetString(8302)).Value = GetResourceObject(160692)
            sheet2.Range(GetResourceObject(8310)).Value = GetResourceObject(160700)
            sheet2.Range(ResourceLoader.StringResources.GetString(8318)).Value = CDbl(ResourceLoader.StringResources.GetString(160712))
            sheet2.Rows.RowHeight = 22
            ' The third sheet reuses this border range entry, 160916, so both sheets share one
            ' table area.
            sheet2.Range(GetResourceObject(160916)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            sheet2.Columns.ColumnWidth = 12
            CallByName(sheet2.Rows(2), CStr(GetResourceObject(9834)), CallType.Let, Excel.Constants.xlCenter)
            CallByName(CallByName(sheet2.Rows(1), ResourceLoader.StringResources.GetString(7732), CallType.Get), CStr(GetResourceObject(88546)), CallType.Let, True)
            CallByName(CallByName(sheet2.Rows(2), CStr(GetResourceObject(7732)), CallType.Get), ResourceLoader.StringResources.GetString(88546), CallType.Let, True)
            ' This keeps the activate-then-gridlines order used for the first sheet, here through
            ' the ActivateWorksheet and SetDisplayGridlines helpers.
            ActivateWorksheet(sheet2)
            SetDisplayGridlines(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, False)
            sheet2 = Nothing

            ' The third sheet mirrors the second: it uses the same cell addresses, border range,
            ' column width and row formatting, and differs only in the values written.
            sheet3 = CType(newWorkbook.Worksheets(3), Excel._Worksheet)
            sheet3.Range(ResourceLoader.StringResources.GetString(28484)).Value = GetResourceObject(160930)
            sheet3.Range(ResourceLoader.StringResources.GetString(28516)).Value = ResourceLoader.StringResources.GetString(160546)
            sheet3.Range(ResourceLoader.StringResources.GetString(28540)).Value = ResourceLoader.StringResources.GetString(160556)
            sheet3.Range(ResourceLoader.StringResources.GetString(31820)).Value = GetResourceObject(160564)
            sheet3.Range(ResourceLoader.StringResources.GetString(31836)).Value = ResourceLoader.StringResources.GetString(160578)
            sheet3.Range(ResourceLoader.StringResources.GetString(8166)).Value = GetResourceObject(160590)
            sheet3.Range(GetResourceObject(8174)).Value = ResourceLoader.StringResources.GetString(160598)
            sheet3.Range(ResourceLoader.StringResources.GetString(31906)).Value = ResourceLoader.StringResources.GetString(160732)
            sheet3.Range(ResourceLoader.StringResources.GetString(31914)).Value = GetResourceObject(160744)
            sheet3.Range(GetResourceObject(7818)).Value = ResourceLoader.StringResources.GetString(160638)
            sheet3.Range(ResourceLoader.StringResources.GetString(7834)).Value = ResourceLoader.StringResources.GetString(160646)
            sheet3.Range(ResourceLoader.StringResources.GetString(7854)).Value = GetResourceObject(160760)
            sheet3.Range(ResourceLoader.StringResources.GetString(7874)).Value = ResourceLoader.StringResources.GetString(160768)
            sheet3.Range(ResourceLoader.StringResources.GetString(8286)).Value = ResourceLoader.StringResources.GetString(160784)
            sheet3.Range(ResourceLoader.StringResources.GetString(8302)).Value = ResourceLoader.StringResources.GetString(160794)
            sheet3.Range(GetResourceObject(8310)).Value = GetResourceObject(160802)
            sheet3.Range(GetResourceObject(8318)).Value = ResourceLoader.StringResources.GetString(160814)
            sheet3.Rows.RowHeight = 22
            sheet3.Range(ResourceLoader.StringResources.GetString(160916)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            sheet3.Columns.ColumnWidth = 12
            CallByName(sheet3.Rows(2), CStr(GetResourceObject(9834)), CallType.Let, Excel.Constants.xlCenter)
            CallByName(CallByName(sheet3.Rows(1), CStr(GetResourceObject(7732)), CallType.Get), CStr(GetResourceObject(88546)), CallType.Let, True)
            CallByName(CallByName(sheet3.Rows(2), ResourceLoader.StringResources.GetString(7732), CallType.Get), ResourceLoader.StringResources.GetString(88546), CallType.Let, True)
            ActivateWorksheet(sheet3)
            SetDisplayGridlines(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, False)
            sheet3 = Nothing

            ' A resource-named method is invoked on the first sheet after the third sheet was the
            ' last one activated.
            CallByName(newWorkbook.Worksheets(1), CStr(GetResourceObject(64204)), CallType.Method)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' The message box is reached only when every step above succeeded. Its text and title
            ' both come from resources.
            MsgBox(ResourceLoader.StringResources.GetString(160954), MsgBoxStyle.Information, GetResourceObject(3290))
        Catch ex As Exception
            ' Every exception type ends here without any message to the user, and resetting
            ' Excel's state is left entirely to RestoreExcelState.
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub

End Class
