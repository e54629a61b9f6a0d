' Builds a fixed worksheet template in Excel on a button click, with no input data, by driving
' Excel through COM interop. The handler takes the Excel application shared through
' ExcelTools.ExcelHelper, adds a new workbook and works on its active sheet. It writes a long run
' of text values into cells, then sets fonts, row and column sizes, borders, a merge, fill colour,
' bold text, font colour, alignment and wrapping. Every cell address, text value and most
' formatting arguments are resolved at run time from numeric ids through
' ResourceStrings.StringTable.GetString or BoxInt, so the layout is decided by those lookups
' rather than by literals here.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Click event of TJ_XGSL and produces a new, unsaved workbook that stays open in
    ''' the shared Excel instance for the user to fill in. The steps run in a fixed order: sheet
    ''' creation, content, then formatting, then releasing the local references. Nothing is read
    ''' from the form, so each click creates another identical workbook alongside any earlier ones.
    ''' </summary>
    Private Sub BuildReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ_XGSL.Click
        ' Every COM call below can throw, for example if Excel is unavailable or a looked-up
        ' address is not a valid range. Any failure jumps to the single handler at the end, so
        ' cells written before the failure stay in the new workbook.
        Try
            ' ExcelApp is the application object shared by ExcelTools.ExcelHelper, so the new
            ' workbook opens in that same Excel instance rather than in a private one.
            Dim appexcel As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ' Workbooks.Add creates a new workbook, and Excel makes it the active one. Its
            ' ActiveSheet is returned as a plain Object through interop, so CType is needed to
            ' reach the Worksheet members. All later writes go through this one sheet reference.
            Dim wbXp As Excel.Worksheet = CType(appexcel.Workbooks.Add().ActiveSheet, Excel.Worksheet)
            ' Each Range(...).Value assignment below is a separate cross-process COM call. Turning
            ' off screen updating keeps Excel from redrawing after every write. It is switched
            ' back on only after the formatting block.
            appexcel.ScreenUpdating = False

            ' Each line has the form Range(address).Value = text. The address and the text each
            ' come from a numeric id, looked up either through StringTable.GetString or through
            ' BoxInt. Because addresses are resolved at run time, a wrong id gives an invalid
            ' address and throws into the Catch. If two ids resolve to the same address, the later
            ' line in this sequence overwrites the earlier one.
            wbXp.Range(ResourceStrings.StringTable.GetString(8260)).Value = ResourceStrings.StringTable.GetString(516354)
            wbXp.Range(ResourceStrings.StringTable.GetString(113636)).Value = ResourceStrings.StringTable.GetString(516390)
            ' Here the address is supplied by BoxInt instead of GetString. Both forms are passed
            ' to Range the same way, so either one must yield something Range accepts as an
            ' address.
            wbXp.Range(BoxInt(28516)).Value = ResourceStrings.StringTable.GetString(516420)
            wbXp.Range(BoxInt(88848)).Value = ResourceStrings.StringTable.GetString(516470)
            wbXp.Range(ResourceStrings.StringTable.GetString(7780)).Value = ResourceStrings.StringTable.GetString(516520)
            wbXp.Range(ResourceStrings.StringTable.GetString(8166)).Value = ResourceStrings.StringTable.GetString(147668)
            ' The value side can also come from BoxInt, and some value ids recur later. For
            ' example, 147668 is written here and again further down, 111798 appears three times
            ' and 7826 three times, so one table entry feeds several cells.
            wbXp.Range(BoxInt(8174)).Value = BoxInt(111798)
            wbXp.Range(ResourceStrings.StringTable.GetString(31906)).Value = BoxInt(7826)
            wbXp.Range(BoxInt(88864)).Value = BoxInt(147668)
            wbXp.Range(ResourceStrings.StringTable.GetString(88282)).Value = ResourceStrings.StringTable.GetString(111798)
            wbXp.Range(ResourceStrings.StringTable.GetString(88872)).Value = ResourceStrings.StringTable.GetString(7826)
            wbXp.Range(ResourceStrings.StringTable.GetString(31952)).Value = BoxInt(147668)
            wbXp.Range(ResourceStrings.StringTable.GetString(31970)).Value = ResourceStrings.StringTable.GetString(111798)
            wbXp.Range(BoxInt(88880)).Value = ResourceStrings.StringTable.GetString(7826)
            ' Ids 516548, 17754 and 516560 repeat in a pattern across the next rows. Editing one
            ' table entry therefore changes every cell that uses it, not just the cell on this
            ' line.
            wbXp.Range(ResourceStrings.StringTable.GetString(7818)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(BoxInt(7834)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(7854)).Value = ResourceStrings.StringTable.GetString(516560)
            wbXp.Range(ResourceStrings.StringTable.GetString(7894)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(7914)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(7938)).Value = ResourceStrings.StringTable.GetString(516560)
            wbXp.Range(ResourceStrings.StringTable.GetString(7978)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(8000)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(BoxInt(8020)).Value = ResourceStrings.StringTable.GetString(516570)
            wbXp.Range(BoxInt(8286)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(8302)).Value = BoxInt(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(8310)).Value = ResourceStrings.StringTable.GetString(516588)
            wbXp.Range(ResourceStrings.StringTable.GetString(8342)).Value = ResourceStrings.StringTable.GetString(516588)
            wbXp.Range(BoxInt(8512)).Value = BoxInt(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(8528)).Value = BoxInt(516598)
            wbXp.Range(BoxInt(8536)).Value = ResourceStrings.StringTable.GetString(516612)
            wbXp.Range(ResourceStrings.StringTable.GetString(8560)).Value = ResourceStrings.StringTable.GetString(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(8568)).Value = BoxInt(516612)
            wbXp.Range(ResourceStrings.StringTable.GetString(8618)).Value = BoxInt(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(8626)).Value = ResourceStrings.StringTable.GetString(516624)
            wbXp.Range(ResourceStrings.StringTable.GetString(8738)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(BoxInt(8754)).Value = BoxInt(516598)
            wbXp.Range(BoxInt(8762)).Value = ResourceStrings.StringTable.GetString(516654)
            wbXp.Range(BoxInt(8794)).Value = ResourceStrings.StringTable.GetString(516654)
            wbXp.Range(BoxInt(8964)).Value = BoxInt(516548)
            wbXp.Range(BoxInt(8980)).Value = BoxInt(516598)
            wbXp.Range(BoxInt(8988)).Value = BoxInt(516664)
            wbXp.Range(BoxInt(9020)).Value = BoxInt(516664)
            wbXp.Range(ResourceStrings.StringTable.GetString(9190)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(BoxInt(9206)).Value = BoxInt(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(9240)).Value = BoxInt(516692)
            wbXp.Range(BoxInt(9342)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(9376)).Value = BoxInt(516692)
            wbXp.Range(ResourceStrings.StringTable.GetString(9478)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(BoxInt(9512)).Value = ResourceStrings.StringTable.GetString(516702)
            ' From here the same style continues with other recurring value ids, such as 516676,
            ' 516752, 516850 and 516928. Some cells in each group take an id that is used only
            ' once. Keeping the lines in this order matters only where addresses coincide.
            wbXp.Range(BoxInt(28674)).Value = BoxInt(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(28702)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(111008)).Value = ResourceStrings.StringTable.GetString(516730)
            wbXp.Range(BoxInt(116306)).Value = BoxInt(516730)
            wbXp.Range(ResourceStrings.StringTable.GetString(28712)).Value = ResourceStrings.StringTable.GetString(516548)
            wbXp.Range(ResourceStrings.StringTable.GetString(28740)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(BoxInt(111086)).Value = ResourceStrings.StringTable.GetString(516740)
            wbXp.Range(ResourceStrings.StringTable.GetString(116326)).Value = BoxInt(516740)
            wbXp.Range(BoxInt(28750)).Value = ResourceStrings.StringTable.GetString(516752)
            wbXp.Range(BoxInt(28780)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(BoxInt(111186)).Value = BoxInt(516764)
            wbXp.Range(ResourceStrings.StringTable.GetString(111206)).Value = ResourceStrings.StringTable.GetString(516752)
            wbXp.Range(ResourceStrings.StringTable.GetString(112348)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(BoxInt(116360)).Value = BoxInt(516764)
            wbXp.Range(BoxInt(32512)).Value = ResourceStrings.StringTable.GetString(516752)
            wbXp.Range(BoxInt(32532)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(32542)).Value = BoxInt(516774)
            wbXp.Range(ResourceStrings.StringTable.GetString(28790)).Value = BoxInt(516752)
            wbXp.Range(ResourceStrings.StringTable.GetString(28814)).Value = BoxInt(17754)
            wbXp.Range(BoxInt(111234)).Value = BoxInt(516792)
            wbXp.Range(ResourceStrings.StringTable.GetString(116380)).Value = BoxInt(516792)
            wbXp.Range(BoxInt(28824)).Value = BoxInt(516752)
            wbXp.Range(ResourceStrings.StringTable.GetString(28848)).Value = ResourceStrings.StringTable.GetString(516802)
            wbXp.Range(BoxInt(111302)).Value = ResourceStrings.StringTable.GetString(516812)
            wbXp.Range(ResourceStrings.StringTable.GetString(33680)).Value = BoxInt(516802)
            wbXp.Range(ResourceStrings.StringTable.GetString(116410)).Value = ResourceStrings.StringTable.GetString(516812)
            wbXp.Range(BoxInt(113404)).Value = ResourceStrings.StringTable.GetString(516802)
            wbXp.Range(ResourceStrings.StringTable.GetString(175040)).Value = BoxInt(516822)
            wbXp.Range(BoxInt(28858)).Value = ResourceStrings.StringTable.GetString(516752)
            wbXp.Range(ResourceStrings.StringTable.GetString(28884)).Value = ResourceStrings.StringTable.GetString(516802)
            wbXp.Range(BoxInt(116430)).Value = BoxInt(516840)
            wbXp.Range(ResourceStrings.StringTable.GetString(116470)).Value = BoxInt(516840)
            wbXp.Range(BoxInt(28894)).Value = ResourceStrings.StringTable.GetString(516850)
            wbXp.Range(BoxInt(28916)).Value = BoxInt(17754)
            wbXp.Range(BoxInt(32598)).Value = BoxInt(516862)
            wbXp.Range(BoxInt(111376)).Value = ResourceStrings.StringTable.GetString(516850)
            wbXp.Range(BoxInt(32618)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(BoxInt(116510)).Value = ResourceStrings.StringTable.GetString(516862)
            wbXp.Range(ResourceStrings.StringTable.GetString(116530)).Value = ResourceStrings.StringTable.GetString(516850)
            wbXp.Range(BoxInt(175100)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(175110)).Value = ResourceStrings.StringTable.GetString(516872)
            wbXp.Range(BoxInt(32658)).Value = ResourceStrings.StringTable.GetString(516850)
            wbXp.Range(ResourceStrings.StringTable.GetString(32668)).Value = BoxInt(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(32678)).Value = ResourceStrings.StringTable.GetString(516898)
            wbXp.Range(BoxInt(32794)).Value = ResourceStrings.StringTable.GetString(516898)
            wbXp.Range(BoxInt(32872)).Value = ResourceStrings.StringTable.GetString(516850)
            wbXp.Range(ResourceStrings.StringTable.GetString(32882)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(ResourceStrings.StringTable.GetString(32892)).Value = BoxInt(516908)
            wbXp.Range(BoxInt(33008)).Value = ResourceStrings.StringTable.GetString(516908)
            wbXp.Range(ResourceStrings.StringTable.GetString(33086)).Value = ResourceStrings.StringTable.GetString(516850)
            ' Value 516676 is written again here, while earlier lines also reference it through
            ' both GetString and BoxInt. The two lookup routes are mixed freely for the same id
            ' throughout the block.
            wbXp.Range(ResourceStrings.StringTable.GetString(33096)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(BoxInt(33106)).Value = ResourceStrings.StringTable.GetString(516918)
            wbXp.Range(ResourceStrings.StringTable.GetString(33146)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(33222)).Value = ResourceStrings.StringTable.GetString(516918)
            wbXp.Range(BoxInt(175180)).Value = BoxInt(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(173284)).Value = BoxInt(516918)
            wbXp.Range(ResourceStrings.StringTable.GetString(33300)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(33310)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(33320)).Value = ResourceStrings.StringTable.GetString(516940)
            wbXp.Range(ResourceStrings.StringTable.GetString(116638)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(BoxInt(33436)).Value = BoxInt(516940)
            wbXp.Range(ResourceStrings.StringTable.GetString(116658)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(175190)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(173442)).Value = BoxInt(516952)
            wbXp.Range(ResourceStrings.StringTable.GetString(33514)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(33524)).Value = ResourceStrings.StringTable.GetString(516676)
            wbXp.Range(BoxInt(33564)).Value = BoxInt(516984)
            wbXp.Range(ResourceStrings.StringTable.GetString(116696)).Value = BoxInt(516984)
            wbXp.Range(BoxInt(116726)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(116736)).Value = BoxInt(516676)
            wbXp.Range(ResourceStrings.StringTable.GetString(116746)).Value = ResourceStrings.StringTable.GetString(516996)
            wbXp.Range(BoxInt(116810)).Value = ResourceStrings.StringTable.GetString(516996)
            wbXp.Range(ResourceStrings.StringTable.GetString(33984)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(111494)).Value = BoxInt(17754)
            wbXp.Range(BoxInt(116840)).Value = ResourceStrings.StringTable.GetString(517008)
            wbXp.Range(ResourceStrings.StringTable.GetString(116880)).Value = ResourceStrings.StringTable.GetString(17754)
            wbXp.Range(BoxInt(116890)).Value = BoxInt(517008)
            wbXp.Range(BoxInt(175220)).Value = BoxInt(17754)
            wbXp.Range(BoxInt(173692)).Value = ResourceStrings.StringTable.GetString(517020)
            wbXp.Range(ResourceStrings.StringTable.GetString(34046)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(BoxInt(111634)).Value = BoxInt(17754)
            wbXp.Range(BoxInt(116920)).Value = ResourceStrings.StringTable.GetString(517042)
            wbXp.Range(ResourceStrings.StringTable.GetString(116970)).Value = ResourceStrings.StringTable.GetString(517042)
            wbXp.Range(ResourceStrings.StringTable.GetString(34204)).Value = BoxInt(516928)
            ' Id 516598 recurs through the remaining rows, and 516928 appears again at several
            ' points. The block ends at the last Range write before the formatting steps.
            wbXp.Range(ResourceStrings.StringTable.GetString(117000)).Value = BoxInt(516598)
            wbXp.Range(BoxInt(117010)).Value = ResourceStrings.StringTable.GetString(517054)
            wbXp.Range(ResourceStrings.StringTable.GetString(117050)).Value = BoxInt(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(117060)).Value = BoxInt(517054)
            wbXp.Range(ResourceStrings.StringTable.GetString(175240)).Value = ResourceStrings.StringTable.GetString(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(173872)).Value = ResourceStrings.StringTable.GetString(517064)
            wbXp.Range(ResourceStrings.StringTable.GetString(117090)).Value = BoxInt(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(117100)).Value = BoxInt(516598)
            wbXp.Range(BoxInt(117110)).Value = ResourceStrings.StringTable.GetString(517098)
            wbXp.Range(ResourceStrings.StringTable.GetString(117160)).Value = BoxInt(517098)
            wbXp.Range(ResourceStrings.StringTable.GetString(117190)).Value = BoxInt(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(117200)).Value = ResourceStrings.StringTable.GetString(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(117210)).Value = BoxInt(517108)
            wbXp.Range(BoxInt(117260)).Value = BoxInt(517108)
            wbXp.Range(ResourceStrings.StringTable.GetString(117290)).Value = ResourceStrings.StringTable.GetString(516928)
            wbXp.Range(ResourceStrings.StringTable.GetString(117300)).Value = BoxInt(516598)
            wbXp.Range(ResourceStrings.StringTable.GetString(117310)).Value = BoxInt(517118)
            wbXp.Range(ResourceStrings.StringTable.GetString(117360)).Value = BoxInt(517118)

            ' Formatting is applied after all values are in place, starting with sheet-wide
            ' settings. Cells and Rows cover every cell of the sheet, so the font name from the
            ' table, size 10 and row height 18 points apply everywhere. The narrower Range-based
            ' settings that follow then override them for specific areas.
            wbXp.Cells.Font.Name = ResourceStrings.StringTable.GetString(2690)
            wbXp.Cells.Font.Size = 10
            wbXp.Rows.RowHeight = 18
            ' CallByName sets a property on the column range by name at run time, with
            ' CallType.Let assigning the value 12. The property name comes from a lookup, so a
            ' name that is not a writable Range property raises an error that lands in the Catch.
            CallByName(wbXp.Columns(ResourceStrings.StringTable.GetString(517128)), CStr(BoxInt(9766)), CallType.Let, 12)
            ' A continuous line style is applied to every border of the looked-up range.
            wbXp.Range(ResourceStrings.StringTable.GetString(517138)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            ' Merge turns the looked-up range into one merged cell. Excel keeps only the
            ' upper-left value of a merged area, so the text placed there by the fill above is
            ' what stays visible.
            wbXp.Range(ResourceStrings.StringTable.GetString(517182)).Merge()
            ' ColorIndex selects a colour from the workbook palette by index instead of by RGB
            ' value.
            wbXp.Range(ResourceStrings.StringTable.GetString(517530)).Interior.ColorIndex = 17
            wbXp.Range(BoxInt(517568)).Font.Bold = True
            ' Font.Color takes a packed numeric colour value rather than a palette index.
            wbXp.Range(ResourceStrings.StringTable.GetString(517600)).Font.Color = -16776961
            ' Two more column ranges get a property set to 2 through CallByName. The property name
            ' is resolved from id 9766, here through GetString and on the next line through
            ' CStr(BoxInt(...)).
            CallByName(wbXp.Columns(ResourceStrings.StringTable.GetString(517614)), ResourceStrings.StringTable.GetString(9766), CallType.Let, 2)
            CallByName(wbXp.Columns(ResourceStrings.StringTable.GetString(517624)), CStr(BoxInt(9766)), CallType.Let, 2)
            ' Centring and wrapping target the range from id 517634. The id is looked up through
            ' BoxInt for alignment and through GetString for WrapText.
            wbXp.Range(BoxInt(517634)).HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlCenter
            wbXp.Range(ResourceStrings.StringTable.GetString(517634)).WrapText = True
            ' Gridlines are a window setting, not a sheet setting, so they are turned off on the
            ' application's ActiveWindow. That window shows the workbook just added.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False

            ' Only the local references are cleared here. The workbook is neither saved nor closed
            ' and stays open, and the shared application object in ExcelHelper is unaffected.
            wbXp = Nothing
            ' Screen updating is turned back on so Excel redraws the finished sheet at once.
            appexcel.ScreenUpdating = True
            appexcel = Nothing
        Catch exp As Exception
            ' MsgErr is called with no arguments, so the caught exception's details are not passed
            ' to it. Whatever error message it shows comes from ExcelHelper itself.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
