' Builds a new, formatted Excel worksheet when the YL_TYBT control is clicked, driving Excel
' through the interop application object held by ExcelTools.ExcelHelper.ExcelApp. The handler runs
' in a fixed order: it opens a workbook, writes cell values and formulas, merges ranges, applies
' sheet-wide sizes and alignment, then narrower overrides, fills and borders, and finally
' duplicates three formatted blocks elsewhere on the sheet. Every cell address, text and formula
' comes from numbered lookups through GetText and ResourceLoader.StringResources.GetString, so
' those resources define the layout. Screen updating is off for the whole run and is turned back
' on only at the end.
Imports Microsoft.Office.Interop

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature matches the Click event so that Handles can wire it up; the sender and event
    ''' arguments are never read.
    ''' </summary>
    Private Sub ApplySheetFormatting(ByVal a As Object, ByVal b As System.EventArgs) Handles YL_TYBT.Click
        Try
            Dim WS As Excel.Worksheet
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' Add makes the new workbook active, so the ActiveSheet read on the next line is a
            ' sheet of this fresh workbook; swapping these two lines would write into whatever
            ' sheet was active before.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            WS = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            ' Each write passes a range address and its content as two separate resource lookups,
            ' so moving a cell means changing the resource key, not this code.
            WS.Range(GetText(28484)).Value = ResourceLoader.StringResources.GetString(419736)
            WS.Range(GetText(28540)).Value = ResourceLoader.StringResources.GetString(174754)
            WS.Range(GetText(88848)).Value = ResourceLoader.StringResources.GetString(174762)
            WS.Range(ResourceLoader.StringResources.GetString(31844)).Value = GetText(174770)
            WS.Range(GetText(8174)).Value = ResourceLoader.StringResources.GetString(419754)
            WS.Range(GetText(31906)).Value = ResourceLoader.StringResources.GetString(419762)
            WS.Range(ResourceLoader.StringResources.GetString(31914)).Value = GetText(419770)
            WS.Range(GetText(88864)).Value = ResourceLoader.StringResources.GetString(419754)
            WS.Range(GetText(88282)).Value = GetText(419762)
            WS.Range(ResourceLoader.StringResources.GetString(88872)).Value = GetText(419770)
            WS.Range(ResourceLoader.StringResources.GetString(8194)).Value = ResourceLoader.StringResources.GetString(419754)
            WS.Range(GetText(31952)).Value = ResourceLoader.StringResources.GetString(419762)
            WS.Range(GetText(31970)).Value = ResourceLoader.StringResources.GetString(419770)
            WS.Range(GetText(7834)).Value = GetText(419778)
            WS.Range(ResourceLoader.StringResources.GetString(7854)).Value = GetText(419788)
            ' This is the only cell given a literal number instead of resource text.
            WS.Range(GetText(7874)).Value = 100
            WS.Range(ResourceLoader.StringResources.GetString(7894)).Value = GetText(419798)
            WS.Range(GetText(7914)).Value = GetText(419788)
            ' Assigning to Formula rather than Value makes Excel parse the string as a formula, so
            ' this cell recalculates from other cells instead of holding fixed text.
            WS.Range(ResourceLoader.StringResources.GetString(7938)).Formula = ResourceLoader.StringResources.GetString(419808)
            WS.Range(GetText(7958)).Value = GetText(419826)
            WS.Range(ResourceLoader.StringResources.GetString(7978)).Value = GetText(419788)
            WS.Range(ResourceLoader.StringResources.GetString(8000)).Formula = ResourceLoader.StringResources.GetString(419836)
            WS.Range(ResourceLoader.StringResources.GetString(8302)).Value = ResourceLoader.StringResources.GetString(419856)
            WS.Range(ResourceLoader.StringResources.GetString(8310)).Value = ResourceLoader.StringResources.GetString(419866)
            WS.Range(ResourceLoader.StringResources.GetString(8318)).Formula = ResourceLoader.StringResources.GetString(419876)
            WS.Range(GetText(8326)).Value = ResourceLoader.StringResources.GetString(419894)
            WS.Range(ResourceLoader.StringResources.GetString(8334)).Value = ResourceLoader.StringResources.GetString(419866)
            WS.Range(ResourceLoader.StringResources.GetString(8342)).Formula = ResourceLoader.StringResources.GetString(419904)
            WS.Range(ResourceLoader.StringResources.GetString(8376)).Value = ResourceLoader.StringResources.GetString(419922)
            WS.Range(ResourceLoader.StringResources.GetString(8384)).Value = ResourceLoader.StringResources.GetString(419866)
            WS.Range(ResourceLoader.StringResources.GetString(8392)).Formula = ResourceLoader.StringResources.GetString(419932)
            WS.Range(GetText(8528)).Value = ResourceLoader.StringResources.GetString(419950)
            WS.Range(GetText(8536)).Value = GetText(419960)
            WS.Range(ResourceLoader.StringResources.GetString(8544)).Formula = ResourceLoader.StringResources.GetString(419970)
            WS.Range(ResourceLoader.StringResources.GetString(8552)).Value = ResourceLoader.StringResources.GetString(419988)
            WS.Range(ResourceLoader.StringResources.GetString(8560)).Value = ResourceLoader.StringResources.GetString(419960)
            WS.Range(ResourceLoader.StringResources.GetString(8568)).Formula = GetText(419998)
            WS.Range(ResourceLoader.StringResources.GetString(8602)).Value = GetText(420016)
            WS.Range(GetText(8610)).Value = ResourceLoader.StringResources.GetString(419960)
            WS.Range(ResourceLoader.StringResources.GetString(8618)).Formula = ResourceLoader.StringResources.GetString(420026)
            WS.Range(GetText(8754)).Value = ResourceLoader.StringResources.GetString(420044)
            WS.Range(GetText(8762)).Value = ResourceLoader.StringResources.GetString(420054)
            WS.Range(ResourceLoader.StringResources.GetString(8770)).Formula = ResourceLoader.StringResources.GetString(420064)
            WS.Range(GetText(8778)).Value = ResourceLoader.StringResources.GetString(420044)
            WS.Range(ResourceLoader.StringResources.GetString(8786)).Value = ResourceLoader.StringResources.GetString(420054)
            WS.Range(GetText(8794)).Formula = ResourceLoader.StringResources.GetString(420082)
            WS.Range(ResourceLoader.StringResources.GetString(8828)).Value = ResourceLoader.StringResources.GetString(420100)
            WS.Range(ResourceLoader.StringResources.GetString(8836)).Value = ResourceLoader.StringResources.GetString(420054)
            WS.Range(GetText(8844)).Formula = ResourceLoader.StringResources.GetString(420110)
            WS.Range(ResourceLoader.StringResources.GetString(8980)).Value = GetText(420128)
            WS.Range(ResourceLoader.StringResources.GetString(8988)).Value = ResourceLoader.StringResources.GetString(420138)
            WS.Range(ResourceLoader.StringResources.GetString(8996)).Formula = ResourceLoader.StringResources.GetString(420148)
            WS.Range(GetText(9004)).Value = GetText(420166)
            WS.Range(ResourceLoader.StringResources.GetString(9012)).Value = GetText(420138)
            WS.Range(GetText(9020)).Formula = ResourceLoader.StringResources.GetString(420176)
            WS.Range(ResourceLoader.StringResources.GetString(9054)).Value = ResourceLoader.StringResources.GetString(419856)
            WS.Range(ResourceLoader.StringResources.GetString(9062)).Value = GetText(420138)
            WS.Range(GetText(9070)).Formula = GetText(420194)
            WS.Range(ResourceLoader.StringResources.GetString(9308)).Value = ResourceLoader.StringResources.GetString(420212)
            WS.Range(GetText(9342)).Value = GetText(420224)
            WS.Range(GetText(9376)).Formula = GetText(420234)
            WS.Range(GetText(111028)).Value = ResourceLoader.StringResources.GetString(420252)
            WS.Range(ResourceLoader.StringResources.GetString(111038)).Value = GetText(420262)
            WS.Range(ResourceLoader.StringResources.GetString(116306)).Formula = GetText(420272)
            WS.Range(ResourceLoader.StringResources.GetString(28780)).Value = ResourceLoader.StringResources.GetString(420290)
            WS.Range(GetText(28814)).Value = ResourceLoader.StringResources.GetString(420432)
            ' The merges run after the cell writes, so the content is already in place when the
            ' ranges are combined.
            WS.Range(ResourceLoader.StringResources.GetString(420522)).Merge()
            WS.Range(GetText(420536)).Merge()
            WS.Range(ResourceLoader.StringResources.GetString(420550)).Merge()
            WS.Range(GetText(420564)).Merge()
            WS.Rows.RowHeight = 18
            ' CallByName with CallType.Let sets a property on row 1 by a name read from resources,
            ' here to 35.
            CallByName(WS.Rows(1), ResourceLoader.StringResources.GetString(7710), CallType.Let, 35)
            WS.Columns.ColumnWidth = 9
            WS.Cells.Font.Size = 10
            ' The inner CallByName reads a sub-object of row 1 with CallType.Get, and the outer
            ' call sets one of its properties to 18. Both member names come from resources.
            CallByName(CallByName(WS.Rows(1), ResourceLoader.StringResources.GetString(163564), CallType.Get), ResourceLoader.StringResources.GetString(88534), CallType.Let, 18)
            WS.Cells.HorizontalAlignment = Excel.Constants.xlCenter
            CallByName(WS.Rows(ResourceLoader.StringResources.GetString(420578)), CStr(GetText(9834)), CallType.Let, Excel.Constants.xlLeft)
            CallByName(CallByName(WS.Rows(ResourceLoader.StringResources.GetString(420578)), ResourceLoader.StringResources.GetString(7732), CallType.Get), ResourceLoader.StringResources.GetString(7744), CallType.Let, 11)
            WS.Range(ResourceLoader.StringResources.GetString(420592)).Font.Bold = True
            ' Passes the new workbook's active window with False to SetDisplayGridlines.
            SetDisplayGridlines(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, False)
            WS.Range(ResourceLoader.StringResources.GetString(420606)).Interior.ColorIndex = 24
            WS.Range(ResourceLoader.StringResources.GetString(420622)).Interior.ColorIndex = 20
            WS.Range(GetText(420638)).Interior.ColorIndex = 19
            ' The continuous line style is applied to every border of the range first, and the
            ' lines below then raise selected edges to medium weight. Doing it in the reverse
            ' order would leave the heavier edges overwritten.
            WS.Range(ResourceLoader.StringResources.GetString(420654)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            WS.Range(GetText(420654)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(GetText(420622)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420638)).Borders(Excel.XlBordersIndex.xlEdgeLeft).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420654)).Borders(Excel.XlBordersIndex.xlEdgeTop).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420670)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(GetText(420654)).Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420606)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420684)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium
            WS.Range(ResourceLoader.StringResources.GetString(420654)).Borders(Excel.XlBordersIndex.xlEdgeRight).Weight = Excel.XlBorderWeight.xlMedium

            ' Range.Copy with a destination copies both the formatting and the contents of the
            ' source block.
            WS.Range(ResourceLoader.StringResources.GetString(420606)).Copy(WS.Range(ResourceLoader.StringResources.GetString(420700)))
            ' Writing the source's Value array over the destination replaces any formulas the copy
            ' brought along with the source's current values, so the copied block does not
            ' recalculate relative to its new position.
            WS.Range(GetText(420700)).Value = WS.Range(ResourceLoader.StringResources.GetString(420606)).Value
            WS.Range(ResourceLoader.StringResources.GetString(420622)).Copy(WS.Range(ResourceLoader.StringResources.GetString(420718)))
            WS.Range(GetText(420718)).Value = WS.Range(GetText(420622)).Value
            WS.Range(ResourceLoader.StringResources.GetString(420638)).Copy(WS.Range(ResourceLoader.StringResources.GetString(420736)))
            WS.Range(ResourceLoader.StringResources.GetString(420736)).Value = WS.Range(ResourceLoader.StringResources.GetString(420638)).Value
            ' Calls a method, whose name comes from resources, on cell B3 (row 3, column 2).
            CallByName(WS.Cells(3, 2), CStr(GetText(10800)), CallType.Method)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' Only the local reference is dropped; the workbook stays open in Excel.
            WS = Nothing
        Catch ex As Exception
        End Try
    End Sub
End Class
