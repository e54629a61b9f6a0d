' Builds a new Excel workbook holding a fixed set of sample tables when SlButton is clicked, then
' formats it. The single handler runs straight through: it pauses screen redraw, adds a workbook,
' writes about two hundred cells through the active worksheet, applies borders, alignment, fills,
' bold text, row height and gridline settings, and then turns redraw back on. Every cell address
' and every text value is looked up by numeric key, through either StringResources.GetString or
' GetResourceText. Numeric cells are written as literal integers. Any exception leaves the
' sequence at that step and passes control to ExcelHelper.RestoreExcelState.
Imports Microsoft.Office.Core
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class ToolboxForm34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every click of SlButton. Each click calls Workbooks.Add again, so repeated clicks
    ''' produce one more workbook each time rather than refilling an earlier one.
    ''' </summary>
    Private Sub BuildFormattedSheet(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlButton.Click
        ' The Try covers every Excel call. The first failing call, such as a bad address string, a
        ' failed cast or a COM error, skips all later writes and formatting. The exception is not
        ' rethrown, so the click ends without an error reaching the caller.
        Try
            ' Turns redraw off before the long run of single-cell COM writes. Only the final
            ' statement of the Try turns it back on, so on the success path it must stay last.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The sheet fetched on the next line is the one this new workbook makes active.
            ' Nothing in the method activates another sheet or workbook, so every later write
            ' lands on the new workbook.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            ' ActiveSheet is typed as Object. CType throws if it is not a Worksheet, and that
            ' exception goes to the catch.
            Dim sheet As excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, excel.Worksheet)
            ' The first block starts with three single text cells, presumably titles, from keys
            ' 490638, 490730 and 490752. Later blocks begin the same way: 490798/490898/490926,
            ' then 490952/491044/491072, then 491098/491190/491218. Each Range address must
            ' resolve to a valid reference on the sheet, or the call throws.
            sheet.Range(ResourceLoader.StringResources.GetString(28484)).Value = ResourceLoader.StringResources.GetString(490638)
            sheet.Range(GetResourceText(28540)).Value = ResourceLoader.StringResources.GetString(490730)
            sheet.Range(ResourceLoader.StringResources.GetString(31844)).Value = ResourceLoader.StringResources.GetString(490752)
            ' Header cells use the key set 327190, 174754, 174762, 174770 and 304590. This set
            ' appears twice in a row here, so two tables sit side by side under the same column
            ' captions.
            sheet.Range(ResourceLoader.StringResources.GetString(8174)).Value = ResourceLoader.StringResources.GetString(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(31906)).Value = ResourceLoader.StringResources.GetString(174754)
            sheet.Range(ResourceLoader.StringResources.GetString(31914)).Value = ResourceLoader.StringResources.GetString(174762)
            sheet.Range(ResourceLoader.StringResources.GetString(88864)).Value = ResourceLoader.StringResources.GetString(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(88282)).Value = ResourceLoader.StringResources.GetString(304590)
            ' The same value key can be read through GetString in one place and GetResourceText in
            ' another, for example 327190. Switching a line between the two lookups changes where
            ' its text comes from.
            sheet.Range(GetResourceText(8194)).Value = GetResourceText(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(31952)).Value = ResourceLoader.StringResources.GetString(174754)
            sheet.Range(ResourceLoader.StringResources.GetString(31970)).Value = ResourceLoader.StringResources.GetString(174762)
            sheet.Range(ResourceLoader.StringResources.GetString(88880)).Value = ResourceLoader.StringResources.GetString(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(112690)).Value = GetResourceText(304590)
            ' From here on, each row is a label cell followed by four numeric cells. Integers are
            ' stored as numbers and texts as strings, so Excel keeps their types apart.
            sheet.Range(GetResourceText(7834)).Value = GetResourceText(490774)
            ' Label 490774 takes 7, 11, 11, 11 in the left table. Its repeat a few lines down
            ' takes 7, 7, 7, 7, so the two copies of a label hold different numbers.
            sheet.Range(ResourceLoader.StringResources.GetString(7854)).Value = 7
            sheet.Range(GetResourceText(7874)).Value = 11
            sheet.Range(GetResourceText(7894)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(7914)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(7958)).Value = ResourceLoader.StringResources.GetString(490774)
            sheet.Range(ResourceLoader.StringResources.GetString(7978)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(8000)).Value = 7
            sheet.Range(GetResourceText(8020)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(8040)).Value = 7
            ' Label 306602 takes 8, 10, 100, 200 here and 10, 10, 100, 10 in its second copy. In
            ' the fourth block the matching row keeps only 8, 10, 100 and drops the 200.
            sheet.Range(GetResourceText(8302)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(GetResourceText(8310)).Value = 8
            sheet.Range(GetResourceText(8318)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(8326)).Value = 100
            sheet.Range(GetResourceText(8334)).Value = 200
            sheet.Range(ResourceLoader.StringResources.GetString(8376)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(ResourceLoader.StringResources.GetString(8384)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(8392)).Value = 10
            sheet.Range(GetResourceText(8400)).Value = 100
            sheet.Range(GetResourceText(8408)).Value = 10
            ' Label 490782 takes 4, 100, 52, 52, and its second copy takes 4, 52, 100, 52. That is
            ' the same set of numbers with the middle pair swapped.
            sheet.Range(GetResourceText(8528)).Value = ResourceLoader.StringResources.GetString(490782)
            sheet.Range(GetResourceText(8536)).Value = 4
            sheet.Range(ResourceLoader.StringResources.GetString(8544)).Value = 100
            sheet.Range(GetResourceText(8552)).Value = 52
            sheet.Range(ResourceLoader.StringResources.GetString(8560)).Value = 52
            sheet.Range(GetResourceText(8602)).Value = ResourceLoader.StringResources.GetString(490782)
            sheet.Range(ResourceLoader.StringResources.GetString(8610)).Value = 4
            sheet.Range(GetResourceText(8618)).Value = 52
            sheet.Range(ResourceLoader.StringResources.GetString(8626)).Value = 100
            sheet.Range(GetResourceText(8634)).Value = 52
            ' Label 490790 gets 7, 77, 77, 77 in both copies in every block where it is written
            ' twice.
            sheet.Range(ResourceLoader.StringResources.GetString(8754)).Value = ResourceLoader.StringResources.GetString(490790)
            sheet.Range(GetResourceText(8762)).Value = 7
            sheet.Range(GetResourceText(8770)).Value = 77
            sheet.Range(GetResourceText(8778)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(8786)).Value = 77
            sheet.Range(GetResourceText(8828)).Value = GetResourceText(490790)
            sheet.Range(ResourceLoader.StringResources.GetString(8836)).Value = 7
            sheet.Range(GetResourceText(8844)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(8852)).Value = 77
            sheet.Range(GetResourceText(8860)).Value = 77
            ' The second block begins here. It repeats the first block's header key sets and
            ' number rows, but the label rows come in a different order: 490774, 306602, 490790,
            ' then 490782.
            sheet.Range(GetResourceText(9206)).Value = ResourceLoader.StringResources.GetString(490798)
            sheet.Range(ResourceLoader.StringResources.GetString(28702)).Value = ResourceLoader.StringResources.GetString(490898)
            sheet.Range(ResourceLoader.StringResources.GetString(32352)).Value = ResourceLoader.StringResources.GetString(490926)
            sheet.Range(ResourceLoader.StringResources.GetString(28740)).Value = ResourceLoader.StringResources.GetString(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(111086)).Value = GetResourceText(174754)
            sheet.Range(GetResourceText(111096)).Value = GetResourceText(174762)
            sheet.Range(ResourceLoader.StringResources.GetString(111106)).Value = ResourceLoader.StringResources.GetString(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(111116)).Value = GetResourceText(304590)
            sheet.Range(ResourceLoader.StringResources.GetString(32416)).Value = ResourceLoader.StringResources.GetString(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(32440)).Value = ResourceLoader.StringResources.GetString(174754)
            sheet.Range(GetResourceText(32460)).Value = ResourceLoader.StringResources.GetString(174762)
            sheet.Range(ResourceLoader.StringResources.GetString(32470)).Value = GetResourceText(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(113050)).Value = ResourceLoader.StringResources.GetString(304590)
            ' Each number row again follows its label key: 490774 with 7, 11, 11, 11, and then 7,
            ' 7, 7, 7 in its second copy.
            sheet.Range(GetResourceText(28780)).Value = ResourceLoader.StringResources.GetString(490774)
            sheet.Range(GetResourceText(111186)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(111196)).Value = 11
            sheet.Range(GetResourceText(111206)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(112348)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(32488)).Value = GetResourceText(490774)
            sheet.Range(ResourceLoader.StringResources.GetString(32512)).Value = 7
            sheet.Range(GetResourceText(32532)).Value = 7
            sheet.Range(GetResourceText(32542)).Value = 7
            sheet.Range(GetResourceText(113164)).Value = 7
            ' In this block, 306602 with 8, 10, 100, 200 comes before the 490790 row. Cell
            ' positions come only from the address keys, so the order of these statements does not
            ' decide the layout.
            sheet.Range(ResourceLoader.StringResources.GetString(28814)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(GetResourceText(111234)).Value = 8
            sheet.Range(ResourceLoader.StringResources.GetString(111244)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(111254)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(33644)).Value = 200
            sheet.Range(GetResourceText(116390)).Value = ResourceLoader.StringResources.GetString(490790)
            sheet.Range(GetResourceText(113260)).Value = 7
            sheet.Range(GetResourceText(175030)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(113270)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(113298)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(28848)).Value = ResourceLoader.StringResources.GetString(490782)
            sheet.Range(ResourceLoader.StringResources.GetString(111302)).Value = 4
            sheet.Range(ResourceLoader.StringResources.GetString(111312)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(111322)).Value = 52
            sheet.Range(ResourceLoader.StringResources.GetString(33680)).Value = 52
            ' This second copy of 306602 keeps the 10, 10, 100, 10 row from the first block.
            sheet.Range(ResourceLoader.StringResources.GetString(116420)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(ResourceLoader.StringResources.GetString(113394)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(113404)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(175040)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(175050)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(28884)).Value = ResourceLoader.StringResources.GetString(490790)
            sheet.Range(ResourceLoader.StringResources.GetString(116430)).Value = 7
            sheet.Range(GetResourceText(116440)).Value = 77
            sheet.Range(GetResourceText(116460)).Value = 77
            sheet.Range(GetResourceText(33830)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(116480)).Value = GetResourceText(490782)
            sheet.Range(GetResourceText(116490)).Value = 4
            sheet.Range(ResourceLoader.StringResources.GetString(113414)).Value = 52
            sheet.Range(GetResourceText(175070)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(175080)).Value = 52
            ' The third block begins here. Its second header set passes the same five keys in a
            ' different order (327190, 174754, 174770, 304590, 174762), so two columns differ from
            ' the first table's captions.
            sheet.Range(ResourceLoader.StringResources.GetString(32882)).Value = GetResourceText(490952)
            sheet.Range(ResourceLoader.StringResources.GetString(33096)).Value = GetResourceText(491044)
            sheet.Range(ResourceLoader.StringResources.GetString(116608)).Value = ResourceLoader.StringResources.GetString(491072)
            sheet.Range(GetResourceText(33310)).Value = ResourceLoader.StringResources.GetString(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(33320)).Value = ResourceLoader.StringResources.GetString(174754)
            sheet.Range(ResourceLoader.StringResources.GetString(33330)).Value = ResourceLoader.StringResources.GetString(174762)
            sheet.Range(GetResourceText(116638)).Value = GetResourceText(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(33360)).Value = GetResourceText(304590)
            ' Because of that reordering, the column under 174762 in the first table has 304590 at
            ' the matching place here. Any change to one header key set does not carry over to the
            ' others.
            sheet.Range(ResourceLoader.StringResources.GetString(116648)).Value = GetResourceText(327190)
            sheet.Range(GetResourceText(116658)).Value = ResourceLoader.StringResources.GetString(174754)
            sheet.Range(GetResourceText(175190)).Value = GetResourceText(174770)
            sheet.Range(ResourceLoader.StringResources.GetString(173442)).Value = GetResourceText(304590)
            sheet.Range(ResourceLoader.StringResources.GetString(173452)).Value = ResourceLoader.StringResources.GetString(174762)
            ' The third block writes 490774 twice, 306602 twice and 490790 twice, but 490782 only
            ' once.
            sheet.Range(ResourceLoader.StringResources.GetString(33524)).Value = ResourceLoader.StringResources.GetString(490774)
            sheet.Range(ResourceLoader.StringResources.GetString(33564)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(33604)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(116676)).Value = 11
            sheet.Range(GetResourceText(116686)).Value = 11
            sheet.Range(GetResourceText(116706)).Value = GetResourceText(490774)
            sheet.Range(GetResourceText(116716)).Value = 7
            sheet.Range(GetResourceText(175200)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(173532)).Value = 7
            sheet.Range(GetResourceText(173542)).Value = 7
            sheet.Range(GetResourceText(116736)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(ResourceLoader.StringResources.GetString(116746)).Value = 8
            sheet.Range(ResourceLoader.StringResources.GetString(116770)).Value = 10
            sheet.Range(GetResourceText(116790)).Value = 100
            sheet.Range(GetResourceText(116800)).Value = 200
            sheet.Range(ResourceLoader.StringResources.GetString(116820)).Value = ResourceLoader.StringResources.GetString(490790)
            sheet.Range(ResourceLoader.StringResources.GetString(116830)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(175210)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(173612)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(173622)).Value = 77
            ' The single 490782 row in this block takes 4, 100, 52, 52.
            sheet.Range(GetResourceText(111494)).Value = ResourceLoader.StringResources.GetString(490782)
            sheet.Range(GetResourceText(116840)).Value = 4
            sheet.Range(GetResourceText(116850)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(116870)).Value = 52
            sheet.Range(ResourceLoader.StringResources.GetString(116880)).Value = 52
            ' The second copy of 306602 here takes 10, 100, 10, 10. That order differs from the
            ' first block's 10, 10, 100, 10.
            sheet.Range(ResourceLoader.StringResources.GetString(116900)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(ResourceLoader.StringResources.GetString(116910)).Value = 10
            sheet.Range(GetResourceText(175220)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(173692)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(173702)).Value = 10
            sheet.Range(GetResourceText(111634)).Value = ResourceLoader.StringResources.GetString(490790)
            sheet.Range(ResourceLoader.StringResources.GetString(116920)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(116930)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(116950)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(116960)).Value = 77
            ' The fourth block begins here. Its header sets add key 419762 in place of one of the
            ' earlier captions.
            sheet.Range(ResourceLoader.StringResources.GetString(117200)).Value = GetResourceText(491098)
            sheet.Range(GetResourceText(117300)).Value = ResourceLoader.StringResources.GetString(491190)
            sheet.Range(ResourceLoader.StringResources.GetString(117370)).Value = GetResourceText(491218)
            sheet.Range(ResourceLoader.StringResources.GetString(117400)).Value = GetResourceText(327190)
            ' Key 419762 appears in both header sets of this block. The second set also ends with
            ' 304590, so the two sets differ in their last columns.
            sheet.Range(GetResourceText(117410)).Value = ResourceLoader.StringResources.GetString(419762)
            sheet.Range(ResourceLoader.StringResources.GetString(117420)).Value = GetResourceText(174754)
            sheet.Range(ResourceLoader.StringResources.GetString(117440)).Value = GetResourceText(174762)
            sheet.Range(ResourceLoader.StringResources.GetString(117450)).Value = GetResourceText(174770)
            sheet.Range(GetResourceText(117470)).Value = ResourceLoader.StringResources.GetString(327190)
            sheet.Range(ResourceLoader.StringResources.GetString(117480)).Value = ResourceLoader.StringResources.GetString(419762)
            sheet.Range(ResourceLoader.StringResources.GetString(491244)).Value = GetResourceText(174754)
            sheet.Range(GetResourceText(174192)).Value = ResourceLoader.StringResources.GetString(174762)
            sheet.Range(GetResourceText(174202)).Value = GetResourceText(304590)
            ' Rows in this block have a different shape: label, then a text cell, then three
            ' numbers. Text keys 491254, 491274 and 491314 fill the second column.
            sheet.Range(ResourceLoader.StringResources.GetString(117500)).Value = ResourceLoader.StringResources.GetString(490774)
            ' Example: the 490774 row becomes text 491254 followed by 7, 11, 11, compared with 7,
            ' 11, 11, 11 in the first block. The extra text shifts the numbers one column right
            ' and leaves room for three.
            sheet.Range(ResourceLoader.StringResources.GetString(117510)).Value = GetResourceText(491254)
            sheet.Range(ResourceLoader.StringResources.GetString(117520)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(117540)).Value = 11
            sheet.Range(ResourceLoader.StringResources.GetString(117550)).Value = 11
            sheet.Range(GetResourceText(117570)).Value = ResourceLoader.StringResources.GetString(490774)
            sheet.Range(ResourceLoader.StringResources.GetString(117580)).Value = GetResourceText(491254)
            sheet.Range(ResourceLoader.StringResources.GetString(491264)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(174272)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(174282)).Value = 7
            ' Row 306602 here is 491254, 8, 10, 100.
            sheet.Range(GetResourceText(117600)).Value = ResourceLoader.StringResources.GetString(306602)
            sheet.Range(GetResourceText(117610)).Value = ResourceLoader.StringResources.GetString(491254)
            sheet.Range(GetResourceText(117620)).Value = 8
            sheet.Range(ResourceLoader.StringResources.GetString(117638)).Value = 10
            sheet.Range(ResourceLoader.StringResources.GetString(117648)).Value = 100
            ' Label 490790 pairs with text 491274 here, and 490782 pairs with 491314. Label 490774
            ' and 306602 both use 491254.
            sheet.Range(GetResourceText(117668)).Value = GetResourceText(490790)
            sheet.Range(GetResourceText(117678)).Value = GetResourceText(491274)
            sheet.Range(ResourceLoader.StringResources.GetString(491284)).Value = 7
            sheet.Range(GetResourceText(491294)).Value = 77
            sheet.Range(GetResourceText(491304)).Value = 77
            sheet.Range(ResourceLoader.StringResources.GetString(117698)).Value = GetResourceText(490782)
            sheet.Range(GetResourceText(117708)).Value = GetResourceText(491314)
            sheet.Range(ResourceLoader.StringResources.GetString(117732)).Value = 4
            sheet.Range(GetResourceText(117752)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(117762)).Value = 52
            ' Label 491324 appears only in this block. It takes the place of the second 306602
            ' row, with 491254 then 10, 10, 100.
            sheet.Range(ResourceLoader.StringResources.GetString(117782)).Value = ResourceLoader.StringResources.GetString(491324)
            sheet.Range(GetResourceText(117792)).Value = ResourceLoader.StringResources.GetString(491254)
            sheet.Range(ResourceLoader.StringResources.GetString(491332)).Value = 10
            sheet.Range(GetResourceText(491342)).Value = 10
            sheet.Range(GetResourceText(491352)).Value = 100
            sheet.Range(ResourceLoader.StringResources.GetString(117812)).Value = GetResourceText(490790)
            sheet.Range(ResourceLoader.StringResources.GetString(117822)).Value = GetResourceText(491274)
            sheet.Range(ResourceLoader.StringResources.GetString(117832)).Value = 7
            sheet.Range(ResourceLoader.StringResources.GetString(117852)).Value = 77
            sheet.Range(GetResourceText(117862)).Value = 77
            ' The last data row is 490782 with 491314, then 4, 52, 100. After this, the method
            ' moves on to formatting.
            sheet.Range(ResourceLoader.StringResources.GetString(117882)).Value = GetResourceText(490782)
            sheet.Range(GetResourceText(117892)).Value = ResourceLoader.StringResources.GetString(491314)
            sheet.Range(ResourceLoader.StringResources.GetString(491362)).Value = 4
            sheet.Range(ResourceLoader.StringResources.GetString(491372)).Value = 52
            sheet.Range(ResourceLoader.StringResources.GetString(491382)).Value = 100
            ' Formatting runs after all the writes and targets ranges by their own address keys.
            ' Borders and alignment share key 491392, one read through GetResourceText and the
            ' other through GetString.
            sheet.Range(GetResourceText(491392)).Borders.LineStyle = excel.XlLineStyle.xlContinuous
            ' XlConstants.xlCenter comes from Microsoft.Office.Core, imported above. Excel takes
            ' it as the centred horizontal alignment value.
            sheet.Range(ResourceLoader.StringResources.GetString(491392)).HorizontalAlignment = XlConstants.xlCenter
            ' Fill colours use palette indexes (20, 19 and 24), not RGB values. The colour shown
            ' therefore depends on the workbook's palette.
            sheet.Range(GetResourceText(491514)).Interior.ColorIndex = 20
            sheet.Range(GetResourceText(491756)).Interior.ColorIndex = 19
            ' Bold is set before the last fill. Font and interior are separate properties, so the
            ' fill on the next line cannot undo this.
            sheet.Range(ResourceLoader.StringResources.GetString(492102)).Font.Bold = True
            ' If this range overlaps the ranges filled with 20 or 19, the later assignment
            ' replaces their colour index in the overlap, so this line's fill wins there.
            sheet.Range(ResourceLoader.StringResources.GetString(492132)).Interior.ColorIndex = 24
            ' Sets every row on the sheet to 18 points, including rows with no data.
            sheet.Rows.RowHeight = 18
            ' DisplayGridlines is a window setting that acts on the sheet currently shown. It only
            ' reaches the new sheet because that sheet is still active in the active window.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ' On success, redraw comes back on only here. Any exception before this line leaves
            ' this statement unrun and goes to the catch.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ' The exception details are not shown or logged. Recovery after a failure rests
            ' entirely on ExcelHelper.RestoreExcelState.
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub
End Class
