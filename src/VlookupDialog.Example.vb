' Fills a brand-new Excel workbook with a ready-made sample sheet of text labels, fixed numbers
' and formulas, then formats it. The single click handler gets the Excel application from
' ExcelTools.ExcelHelper.ExcelApp, adds a workbook and writes one cell at a time. Every cell
' address, label and formula text is looked up by numeric id in a resource string table, so the
' layout lives in that table rather than in this code. Screen updating is off while the cells are
' written and must be switched back on whether the build succeeds or fails.
Imports EXCEL = Microsoft.Office.Interop.Excel

Partial Public Class VlookupDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has the usual event handler signature but no Handles clause, so it runs only if it is
    ''' attached to a control's Click event elsewhere. Each click adds another new workbook and
    ''' leaves the workbooks already open untouched.
    ''' </summary>
    Private Sub ShowExample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every Excel call below can raise a COM error, and any failure jumps straight to the
        ' Catch, leaving a partly filled sheet open in the new workbook.
        Try
            ' Excel is reached only through the helper's ExcelApp property; this method neither
            ' starts nor closes Excel itself.
            Dim MYAPP As EXCEL.Application = ExcelTools.ExcelHelper.ExcelApp
            ' Workbooks.Add creates a fresh workbook and makes it active, so ActiveSheet is that
            ' workbook's first sheet and none of the user's own data can be overwritten.
            Dim sheet As EXCEL.Worksheet = MYAPP.Workbooks.Add.ActiveSheet
            ' Suspends redrawing for the hundred-odd single-cell writes and formatting calls
            ' below. It is switched back on at the end of the Try block, or in the Catch on a failure.
            MYAPP.ScreenUpdating = False

            ' Both lookups, StringTable.GetString and GetResourceByIndex, turn an id into text and
            ' are used interchangeably, for addresses and for contents alike. Several content ids
            ' are written to more than one cell: 31978 goes into six cells and 32024 into four.
            ' Editing one table entry therefore changes every cell that shares it.
            sheet.Range(ResourceStrings.StringTable.GetString(28484)).Value = ResourceStrings.StringTable.GetString(31768)
            sheet.Range(ResourceStrings.StringTable.GetString(31786)).Value = GetResourceByIndex(31794)
            sheet.Range(GetResourceByIndex(28516)).Value = GetResourceByIndex(7826)
            sheet.Range(GetResourceByIndex(28540)).Value = ResourceStrings.StringTable.GetString(31812)
            sheet.Range(ResourceStrings.StringTable.GetString(31820)).Value = ResourceStrings.StringTable.GetString(31828)
            sheet.Range(ResourceStrings.StringTable.GetString(31836)).Value = GetResourceByIndex(9198)
            sheet.Range(GetResourceByIndex(31844)).Value = ResourceStrings.StringTable.GetString(31852)
            sheet.Range(GetResourceByIndex(7780)).Value = ResourceStrings.StringTable.GetString(7826)
            sheet.Range(GetResourceByIndex(31860)).Value = GetResourceByIndex(31868)
            sheet.Range(ResourceStrings.StringTable.GetString(31876)).Value = ResourceStrings.StringTable.GetString(31884)
            sheet.Range(GetResourceByIndex(8166)).Value = ResourceStrings.StringTable.GetString(31892)
            ' Numbers go in as numeric Value rather than text so the formulas written later can
            ' calculate on them. Each pair of literals (1000/1500, 1450/20000, 3000/200,
            ' 2200/4600) is followed by a Formula write.
            sheet.Range(ResourceStrings.StringTable.GetString(8174)).Value = 1000
            sheet.Range(ResourceStrings.StringTable.GetString(31906)).Value = 1500
            ' Formula, not Value, is set here, so Excel stores the looked-up text as a formula in
            ' the formula property. Its result depends on the cells written before it.
            sheet.Range(GetResourceByIndex(31914)).Formula = ResourceStrings.StringTable.GetString(31922)
            sheet.Range(ResourceStrings.StringTable.GetString(8194)).Value = ResourceStrings.StringTable.GetString(31938)
            sheet.Range(GetResourceByIndex(31952)).Value = GetResourceByIndex(31960)
            sheet.Range(ResourceStrings.StringTable.GetString(31970)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(ResourceStrings.StringTable.GetString(7818)).Value = ResourceStrings.StringTable.GetString(31938)
            sheet.Range(ResourceStrings.StringTable.GetString(7834)).Value = 1450
            sheet.Range(ResourceStrings.StringTable.GetString(7854)).Value = 20000
            sheet.Range(GetResourceByIndex(7874)).Formula = ResourceStrings.StringTable.GetString(31984)
            sheet.Range(GetResourceByIndex(7958)).Value = ResourceStrings.StringTable.GetString(32000)
            sheet.Range(GetResourceByIndex(7978)).Value = ResourceStrings.StringTable.GetString(32014)
            sheet.Range(GetResourceByIndex(8000)).Value = ResourceStrings.StringTable.GetString(32024)
            sheet.Range(ResourceStrings.StringTable.GetString(8286)).Value = ResourceStrings.StringTable.GetString(32030)
            sheet.Range(GetResourceByIndex(8302)).Value = 3000
            sheet.Range(ResourceStrings.StringTable.GetString(8310)).Value = 200
            sheet.Range(GetResourceByIndex(8318)).Formula = GetResourceByIndex(32044)
            sheet.Range(ResourceStrings.StringTable.GetString(8376)).Value = GetResourceByIndex(32060)
            sheet.Range(GetResourceByIndex(8384)).Value = ResourceStrings.StringTable.GetString(32074)
            sheet.Range(ResourceStrings.StringTable.GetString(8392)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(ResourceStrings.StringTable.GetString(8512)).Value = ResourceStrings.StringTable.GetString(32060)
            sheet.Range(ResourceStrings.StringTable.GetString(8528)).Value = 2200
            sheet.Range(GetResourceByIndex(8536)).Value = 4600
            sheet.Range(ResourceStrings.StringTable.GetString(8544)).Formula = GetResourceByIndex(32084)
            sheet.Range(GetResourceByIndex(8602)).Value = ResourceStrings.StringTable.GetString(32100)
            sheet.Range(GetResourceByIndex(8610)).Value = ResourceStrings.StringTable.GetString(32114)
            sheet.Range(GetResourceByIndex(8618)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(GetResourceByIndex(8626)).Formula = GetResourceByIndex(32124)
            ' Id 9198 is written here and again at the two other places where it appears, and here
            ' it is followed by three formula cells in a row rather than one.
            sheet.Range(GetResourceByIndex(8738)).Value = ResourceStrings.StringTable.GetString(9198)
            sheet.Range(ResourceStrings.StringTable.GetString(8754)).Formula = ResourceStrings.StringTable.GetString(32136)
            sheet.Range(ResourceStrings.StringTable.GetString(8762)).Formula = GetResourceByIndex(32162)
            sheet.Range(GetResourceByIndex(8770)).Formula = ResourceStrings.StringTable.GetString(32188)
            sheet.Range(ResourceStrings.StringTable.GetString(8828)).Value = ResourceStrings.StringTable.GetString(31892)
            sheet.Range(ResourceStrings.StringTable.GetString(8836)).Value = ResourceStrings.StringTable.GetString(32214)
            sheet.Range(GetResourceByIndex(8844)).Value = ResourceStrings.StringTable.GetString(32024)
            sheet.Range(ResourceStrings.StringTable.GetString(8852)).Value = ResourceStrings.StringTable.GetString(32224)
            sheet.Range(ResourceStrings.StringTable.GetString(9054)).Value = ResourceStrings.StringTable.GetString(32232)
            sheet.Range(ResourceStrings.StringTable.GetString(9062)).Value = ResourceStrings.StringTable.GetString(32246)
            sheet.Range(ResourceStrings.StringTable.GetString(9070)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(ResourceStrings.StringTable.GetString(9078)).Value = GetResourceByIndex(32256)
            sheet.Range(ResourceStrings.StringTable.GetString(9190)).Value = GetResourceByIndex(32264)
            sheet.Range(GetResourceByIndex(9410)).Value = ResourceStrings.StringTable.GetString(32320)
            sheet.Range(ResourceStrings.StringTable.GetString(9444)).Value = ResourceStrings.StringTable.GetString(32334)
            sheet.Range(GetResourceByIndex(9478)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(GetResourceByIndex(9512)).Value = GetResourceByIndex(32344)
            sheet.Range(ResourceStrings.StringTable.GetString(32352)).Value = GetResourceByIndex(32362)
            sheet.Range(ResourceStrings.StringTable.GetString(32376)).Value = ResourceStrings.StringTable.GetString(32386)
            sheet.Range(ResourceStrings.StringTable.GetString(32396)).Value = ResourceStrings.StringTable.GetString(31978)
            sheet.Range(GetResourceByIndex(32406)).Value = ResourceStrings.StringTable.GetString(32224)
            sheet.Range(GetResourceByIndex(32416)).Value = ResourceStrings.StringTable.GetString(32426)
            sheet.Range(ResourceStrings.StringTable.GetString(32440)).Value = ResourceStrings.StringTable.GetString(32450)
            sheet.Range(GetResourceByIndex(32460)).Value = GetResourceByIndex(32024)
            sheet.Range(GetResourceByIndex(32470)).Value = ResourceStrings.StringTable.GetString(32480)
            sheet.Range(ResourceStrings.StringTable.GetString(32488)).Value = ResourceStrings.StringTable.GetString(32498)
            sheet.Range(GetResourceByIndex(32512)).Value = ResourceStrings.StringTable.GetString(32522)
            sheet.Range(GetResourceByIndex(32532)).Value = ResourceStrings.StringTable.GetString(32024)
            sheet.Range(ResourceStrings.StringTable.GetString(32542)).Value = ResourceStrings.StringTable.GetString(32552)
            ' From here a second block is built that echoes the first. The content ids 7826,
            ' 31812, 31828 and 9198 come back in the same order as in the first block, and the
            ' same four number pairs are repeated. Keep the two blocks in step when changing the
            ' sample data.
            sheet.Range(ResourceStrings.StringTable.GetString(28790)).Value = ResourceStrings.StringTable.GetString(32560)
            sheet.Range(GetResourceByIndex(28884)).Value = ResourceStrings.StringTable.GetString(32578)
            sheet.Range(GetResourceByIndex(28894)).Value = GetResourceByIndex(7826)
            sheet.Range(ResourceStrings.StringTable.GetString(28916)).Value = ResourceStrings.StringTable.GetString(31812)
            sheet.Range(GetResourceByIndex(32598)).Value = GetResourceByIndex(31828)
            sheet.Range(ResourceStrings.StringTable.GetString(32608)).Value = GetResourceByIndex(9198)
            sheet.Range(ResourceStrings.StringTable.GetString(32618)).Value = GetResourceByIndex(32628)
            sheet.Range(GetResourceByIndex(32658)).Value = ResourceStrings.StringTable.GetString(32214)
            ' The same 1000/1500 pair as in the first block. In this block each pair is followed
            ' by three Formula writes instead of one.
            sheet.Range(ResourceStrings.StringTable.GetString(32668)).Value = 1000
            sheet.Range(ResourceStrings.StringTable.GetString(32678)).Value = 1500
            sheet.Range(ResourceStrings.StringTable.GetString(32688)).Formula = GetResourceByIndex(32698)
            sheet.Range(GetResourceByIndex(32718)).Formula = ResourceStrings.StringTable.GetString(32728)
            sheet.Range(ResourceStrings.StringTable.GetString(32794)).Formula = ResourceStrings.StringTable.GetString(32804)
            sheet.Range(ResourceStrings.StringTable.GetString(32872)).Value = ResourceStrings.StringTable.GetString(31960)
            sheet.Range(GetResourceByIndex(32882)).Value = 1450
            sheet.Range(GetResourceByIndex(32892)).Value = 20000
            sheet.Range(ResourceStrings.StringTable.GetString(32902)).Formula = GetResourceByIndex(32912)
            sheet.Range(ResourceStrings.StringTable.GetString(32932)).Formula = ResourceStrings.StringTable.GetString(32942)
            sheet.Range(ResourceStrings.StringTable.GetString(33008)).Formula = GetResourceByIndex(33018)
            ' Content id 31706 appears only here, while the matching row of the first block uses a
            ' different id. The two blocks are not exact copies.
            sheet.Range(GetResourceByIndex(33086)).Value = ResourceStrings.StringTable.GetString(31706)
            sheet.Range(ResourceStrings.StringTable.GetString(33096)).Value = 3000
            sheet.Range(GetResourceByIndex(33106)).Value = 200
            sheet.Range(GetResourceByIndex(33116)).Formula = ResourceStrings.StringTable.GetString(33126)
            sheet.Range(GetResourceByIndex(33146)).Formula = ResourceStrings.StringTable.GetString(33156)
            sheet.Range(ResourceStrings.StringTable.GetString(33222)).Formula = GetResourceByIndex(33232)
            sheet.Range(ResourceStrings.StringTable.GetString(33300)).Value = ResourceStrings.StringTable.GetString(32074)
            sheet.Range(ResourceStrings.StringTable.GetString(33310)).Value = 2200
            sheet.Range(ResourceStrings.StringTable.GetString(33320)).Value = 4600
            sheet.Range(GetResourceByIndex(33330)).Formula = GetResourceByIndex(33340)
            sheet.Range(GetResourceByIndex(33360)).Formula = ResourceStrings.StringTable.GetString(33370)
            sheet.Range(GetResourceByIndex(33436)).Formula = GetResourceByIndex(33446)
            sheet.Range(GetResourceByIndex(33514)).Value = GetResourceByIndex(9198)
            sheet.Range(ResourceStrings.StringTable.GetString(33524)).Formula = ResourceStrings.StringTable.GetString(33534)
            sheet.Range(ResourceStrings.StringTable.GetString(33564)).Formula = ResourceStrings.StringTable.GetString(33574)
            sheet.Range(GetResourceByIndex(33604)).Formula = ResourceStrings.StringTable.GetString(33614)
            ' The last six cells hold text only, with no numbers or formulas, so they are not
            ' needed by any calculation written above.
            sheet.Range(GetResourceByIndex(33644)).Value = ResourceStrings.StringTable.GetString(33654)
            sheet.Range(ResourceStrings.StringTable.GetString(33680)).Value = ResourceStrings.StringTable.GetString(33690)
            sheet.Range(ResourceStrings.StringTable.GetString(33830)).Value = ResourceStrings.StringTable.GetString(33840)
            sheet.Range(ResourceStrings.StringTable.GetString(33984)).Value = GetResourceByIndex(33994)
            sheet.Range(GetResourceByIndex(34046)).Value = ResourceStrings.StringTable.GetString(34056)
            sheet.Range(ResourceStrings.StringTable.GetString(34204)).Value = GetResourceByIndex(34214)

            ' Borders and centring are applied to one range, looked up twice by the same id 34350.
            ' That range must cover the table cells for the grid to line up with the data.
            sheet.Range(ResourceStrings.StringTable.GetString(34350)).Borders.LineStyle = EXCEL.XlLineStyle.xlContinuous
            sheet.Range(ResourceStrings.StringTable.GetString(34350)).HorizontalAlignment = EXCEL.Constants.xlCenter
            ' Bold is applied to its own range id, separate from the bordered range.
            sheet.Range(ResourceStrings.StringTable.GetString(34400)).Font.Bold = True
            ' ColorIndex picks an entry from the workbook's colour palette by number, not an RGB
            ' value. This range and the one at id 34502 get different palette entries, 19 and 8.
            sheet.Range(GetResourceByIndex(34422)).Interior.ColorIndex = 19
            ' Only rows 2 and 16 get the taller height of 25 points; all other rows keep the
            ' default height.
            sheet.Rows(2).RowHeight = 25
            sheet.Rows(16).RowHeight = 25
            sheet.Range(ResourceStrings.StringTable.GetString(34502)).Interior.ColorIndex = 8
            ' The application is read again through the helper here. ActiveWindow is the new
            ' workbook's window because Add made it active, and the gridline setting applies only
            ' to that window.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False

            ' Setting the variables to Nothing only drops this method's references. It does not
            ' close the workbook or Excel, and the new workbook stays open for the user.
            sheet = Nothing
            ' Redrawing is switched back on only after all formatting is done, so the user sees
            ' the finished sheet in one repaint.
            MYAPP.ScreenUpdating = True
            MYAPP = Nothing
        Catch ex As Exception
            ' MYAPP was declared inside the Try block and cannot be used in the Catch, so the
            ' application is read from the helper again. Redrawing is restored before the error is
            ' reported so Excel does not stay frozen.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' The exception object is not passed on, so how the error is shown depends entirely on
            ' the helper.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
