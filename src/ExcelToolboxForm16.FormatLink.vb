' Builds a new workbook in the shared Excel application when LinkLabel2 is clicked, fills its
' active sheet with fixed text, numbers and formulas, and then lays out and formats that sheet.
' Every cell address, text value, formula and late-bound property name comes from
' ResourceStrings.StringTable.MNqA3mNKj59 or GetIndexedItem, each keyed by an integer. The steps
' run in a fixed order: write content, apply sheet-wide formatting, set per-column properties,
' merge blocks, align and colour, then freeze panes on the window. On success the form closes; on
' any failure MsgErr is called instead.
Imports System.Windows
Imports Microsoft.Office.Interop
Partial Public Class ExcelToolboxForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All of the work sits in one Try block, so a failure at any step leaves the new workbook
    ''' holding whatever was written before it.
    ''' </summary>
    Private Sub FormatLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim targetWS As Excel.Worksheet = Nothing
        Try
            ' Workbooks.Add makes the new workbook active, which is why the next line can take
            ' ActiveSheet as the sheet to fill; swapping these two lines would write into whatever
            ' sheet was active before.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            ' CType throws if the active sheet is not a Worksheet, and that exception goes to the
            ' Catch below.
            Dim TargetWb As Excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            ' Redraw is switched off for the long run of single-cell COM writes that follows and
            ' is switched back on just before the form closes.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            targetWS = TargetWb

            ' The text block: each address and each value is a string returned by one of the two
            ' lookups, and Range accepts the address string directly.
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8260)).Value = GetIndexedItem(315102)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(28516)).Value = ResourceStrings.StringTable.MNqA3mNKj59(7826)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(28540)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316026)
            targetWS.Range(GetIndexedItem(88168)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316080)
            targetWS.Range(GetIndexedItem(316112)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316120)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8174)).Value = GetIndexedItem(316166)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(31906)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316186)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(88864)).Value = GetIndexedItem(9198)
            targetWS.Range(GetIndexedItem(88282)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316198)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(88872)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316210)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(61654)).Value = ResourceStrings.StringTable.MNqA3mNKj59(9198)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(7854)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316232)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(7874)).Value = GetIndexedItem(316274)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(7938)).Value = GetIndexedItem(316286)
            targetWS.Range(GetIndexedItem(7958)).Value = GetIndexedItem(316304)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(7978)).Value = GetIndexedItem(316322)
            targetWS.Range(GetIndexedItem(8000)).Value = GetIndexedItem(316336)
            targetWS.Range(GetIndexedItem(8020)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316360)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8040)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316382)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8060)).Value = GetIndexedItem(316402)
            targetWS.Range(GetIndexedItem(8084)).Value = GetIndexedItem(316422)
            targetWS.Range(GetIndexedItem(8104)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316446)
            targetWS.Range(GetIndexedItem(8126)).Value = ResourceStrings.StringTable.MNqA3mNKj59(10616)
            targetWS.Range(GetIndexedItem(8146)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316466)
            targetWS.Range(GetIndexedItem(55378)).Value = ResourceStrings.StringTable.MNqA3mNKj59(316478)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(119284)).Value = GetIndexedItem(316504)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8286)).Value = ResourceStrings.StringTable.MNqA3mNKj59(8294)
            ' From here on, numeric literals go into Value, while strings meant to be evaluated go
            ' into Formula so that Excel parses them as formulas rather than storing them as text.
            targetWS.Range(GetIndexedItem(8302)).Value = 150000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8310)).Value = 300
            ' Formula cells written here may refer to input cells that are filled in on the lines
            ' that follow.
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8318)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316536)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8326)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316552)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8334)).Value = 60000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8342)).Value = 2000
            targetWS.Range(GetIndexedItem(8376)).Value = 500
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8384)).Value = 100
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8392)).Value = 1500
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8400)).Value = 500
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8408)).Value = 1000
            targetWS.Range(GetIndexedItem(8442)).Value = 1000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8450)).Value = 1100
            targetWS.Range(GetIndexedItem(57170)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316568)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(122734)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316594)
            targetWS.Range(GetIndexedItem(55334)).Value = 1000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316610)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316618)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316650)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316658)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8512)).Value = GetIndexedItem(8520)
            targetWS.Range(GetIndexedItem(8528)).Value = 60000
            targetWS.Range(GetIndexedItem(8552)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316674)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8560)).Value = 60000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8568)).Value = 1000
            targetWS.Range(GetIndexedItem(8602)).Value = 200
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8610)).Value = 50
            targetWS.Range(GetIndexedItem(8618)).Value = 200
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(8634)).Value = 1000
            targetWS.Range(GetIndexedItem(8706)).Value = 800
            targetWS.Range(GetIndexedItem(174802)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316690)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(174810)).Formula = GetIndexedItem(316716)
            targetWS.Range(GetIndexedItem(119324)).Value = 20000
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316732)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316740)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316772)).Formula = ResourceStrings.StringTable.MNqA3mNKj59(316780)
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(55422)).Value = GetIndexedItem(316796)

            targetWS.Cells.Font.Size = 11
            targetWS.Rows.RowHeight = 30
            ' Continuous borders are drawn only on the single range given by this lookup, not on
            ' the whole sheet.
            targetWS.Range(GetIndexedItem(316816)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

            ' Columns(n) returns an Object, so a property is set by name at run time; its name is
            ' the string at index 9766 from either lookup, and the values for columns 1 to 21 run
            ' 8, 11, 15, 9, 12, and so on.
            CallByName(targetWS.Columns(1), GetIndexedItem(9766), CallType.Let, 8)
            CallByName(targetWS.Columns(2), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 11)
            CallByName(targetWS.Columns(3), GetIndexedItem(9766), CallType.Let, 15)
            CallByName(targetWS.Columns(4), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(5), GetIndexedItem(9766), CallType.Let, 12)
            CallByName(targetWS.Columns(6), GetIndexedItem(9766), CallType.Let, 10)
            CallByName(targetWS.Columns(7), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(8), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 7)
            CallByName(targetWS.Columns(9), GetIndexedItem(9766), CallType.Let, 7)
            CallByName(targetWS.Columns(10), GetIndexedItem(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(11), GetIndexedItem(9766), CallType.Let, 8)
            CallByName(targetWS.Columns(12), GetIndexedItem(9766), CallType.Let, 8)
            CallByName(targetWS.Columns(13), GetIndexedItem(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(14), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(15), GetIndexedItem(9766), CallType.Let, 8)
            CallByName(targetWS.Columns(16), GetIndexedItem(9766), CallType.Let, 14)
            CallByName(targetWS.Columns(17), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 11)
            CallByName(targetWS.Columns(18), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 9)
            CallByName(targetWS.Columns(19), GetIndexedItem(9766), CallType.Let, 11)
            CallByName(targetWS.Columns(20), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 11)
            CallByName(targetWS.Columns(21), ResourceStrings.StringTable.MNqA3mNKj59(9766), CallType.Let, 11)

            ' Merging comes after all values are in place; each merged block shows the content of
            ' its top-left cell.
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316830)).Merge()
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316844)).Merge()
            targetWS.Range(GetIndexedItem(316858)).Merge()
            targetWS.Range(GetIndexedItem(316872)).Merge()
            targetWS.Range(GetIndexedItem(316886)).Merge()
            targetWS.Range(GetIndexedItem(289580)).Merge()
            targetWS.Range(GetIndexedItem(123366)).Merge()
            targetWS.Range(GetIndexedItem(316900)).Merge()
            targetWS.Range(GetIndexedItem(316914)).Merge()
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316928)).Merge()
            targetWS.Range(GetIndexedItem(316942)).Merge()
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(316956)).Merge()

            ' Centring and wrapping apply to every cell, including the merged blocks above, so the
            ' long header text wraps within the 30-point rows.
            targetWS.Cells.HorizontalAlignment = Microsoft.Office.Core.XlConstants.xlCenter
            targetWS.Cells.WrapText = True
            CallByName(targetWS.Rows(GetIndexedItem(316970)), ResourceStrings.StringTable.MNqA3mNKj59(7710), CallType.Let, 50)
            ' The same palette index 19 fills all three ranges; ColorIndex points into the
            ' workbook palette rather than giving an RGB value.
            targetWS.Range(GetIndexedItem(316980)).Interior.ColorIndex = 19
            targetWS.Range(GetIndexedItem(316994)).Interior.ColorIndex = 19
            targetWS.Range(ResourceStrings.StringTable.MNqA3mNKj59(317008)).Interior.ColorIndex = 19
            ' The local reference is dropped here because the remaining steps act on the window
            ' rather than on the sheet.
            targetWS = Nothing

            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ' The split position is passed as 1 and 4 before FreezePanes is turned on, since Excel
            ' freezes the panes at the window's current split.
            SetSplitColumn(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, 1)
            SetSplitRow(ExcelTools.ExcelHelper.ExcelApp.ActiveWindow, 4)
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.FreezePanes = True
            ' Redraw is restored only on this success path.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' The form closes only after the whole sheet is built; an exception skips this line
            ' and leaves the form open.
            FormMethodRunner.Close(Me)
        Catch ex As Exception
            ' Any error raised anywhere in the block, such as a COM failure or a bad range
            ' address, is reported through MsgErr.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
