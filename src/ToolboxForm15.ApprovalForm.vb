' Builds a new Excel workbook when the TC_YY link is clicked, fills it with a fixed, numbered
' layout, then formats and paginates it for printing. Every cell address and text, and some
' property names, come from ResourceStrings.StringTable by numeric key, so the layout is defined
' in that table rather than in this code. The handler needs ExcelHelper.ExcelApp to be a running
' Excel instance. It adds a workbook, uses the active sheet as its target, writes values with
' screen updating turned off, applies formatting, and then turns updating back on. Any exception
' jumps to ExcelHelper.MsgErr, and whatever was already written stays in the new workbook.
Imports Microsoft.Office.Interop
Imports ExcelTools

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread and makes many COM calls, so the form is blocked until the sheet is
    ''' finished; sender and e are not read.
    ''' </summary>
    Private Sub HandleLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TC_YY.LinkClicked
        Try

            ' Workbooks.Add makes the new workbook active, so the next step can find the target
            ' through ActiveSheet without keeping the returned Workbook; anything that changed the
            ' active workbook in between would send every later write elsewhere.
            ExcelHelper.ExcelApp.Workbooks.Add()

            Dim mysheet As Excel.Worksheet

            ' If the active sheet is not a worksheet, CType throws InvalidCastException, and the
            ' Catch below handles it before anything is written.
            mysheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)

            ' Turning off redraw avoids a repaint after each of the dozens of writes that follow;
            ' it is switched back on only at the end of the Try block.
            ExcelHelper.ExcelApp.ScreenUpdating = False

            With mysheet

                ' Each statement writes one cell or range whose address is a StringTable entry;
                ' several text keys, such as 113664, 111798 and 7826, are written to two different
                ' addresses, so changing that text changes both places.
                .Range(ResourceStrings.StringTable.GetString(8260)).Value = ResourceStrings.StringTable.GetString(113664)

                .Range(ResourceStrings.StringTable.GetString(28484)).Value = ResourceStrings.StringTable.GetString(111798)

                .Range(ResourceStrings.StringTable.GetString(116102)).Value = ResourceStrings.StringTable.GetString(7826)

                .Range(ResourceStrings.StringTable.GetString(113636)).Value = ResourceStrings.StringTable.GetString(113664)

                .Range(ResourceStrings.StringTable.GetString(116150)).Value = ResourceStrings.StringTable.GetString(111798)

                .Range(ResourceStrings.StringTable.GetString(116168)).Value = ResourceStrings.StringTable.GetString(7826)

                ' From here the numbers 1 through 13 are each written to two addresses, usually
                ' next to the same text key in both places, e.g. 2 with 521224 and 4 with 521244;
                ' some numbers, such as 6, also carry 112188.
                .Range(ResourceStrings.StringTable.GetString(28516)).Value = 1

                .Range(ResourceStrings.StringTable.GetString(28540)).Value = ResourceStrings.StringTable.GetString(17754)

                .Range(ResourceStrings.StringTable.GetString(31820)).Value = ResourceStrings.StringTable.GetString(521214)

                .Range(ResourceStrings.StringTable.GetString(88848)).Value = 1

                .Range(ResourceStrings.StringTable.GetString(88168)).Value = ResourceStrings.StringTable.GetString(17754)

                .Range(ResourceStrings.StringTable.GetString(88856)).Value = ResourceStrings.StringTable.GetString(521214)

                .Range(ResourceStrings.StringTable.GetString(8166)).Value = 2

                .Range(ResourceStrings.StringTable.GetString(31906)).Value = ResourceStrings.StringTable.GetString(521224)

                .Range(ResourceStrings.StringTable.GetString(88864)).Value = 2

                .Range(ResourceStrings.StringTable.GetString(88872)).Value = ResourceStrings.StringTable.GetString(521224)

                .Range(ResourceStrings.StringTable.GetString(7818)).Value = 3

                .Range(ResourceStrings.StringTable.GetString(7854)).Value = ResourceStrings.StringTable.GetString(521234)

                .Range(ResourceStrings.StringTable.GetString(7894)).Value = 3

                .Range(ResourceStrings.StringTable.GetString(7914)).Value = ResourceStrings.StringTable.GetString(17754)

                .Range(ResourceStrings.StringTable.GetString(7938)).Value = ResourceStrings.StringTable.GetString(521234)

                .Range(ResourceStrings.StringTable.GetString(8286)).Value = 4

                .Range(ResourceStrings.StringTable.GetString(8310)).Value = ResourceStrings.StringTable.GetString(521244)

                .Range(ResourceStrings.StringTable.GetString(8326)).Value = 4

                .Range(ResourceStrings.StringTable.GetString(8342)).Value = ResourceStrings.StringTable.GetString(521244)

                .Range(ResourceStrings.StringTable.GetString(8512)).Value = 5

                .Range(ResourceStrings.StringTable.GetString(8536)).Value = ResourceStrings.StringTable.GetString(521254)

                .Range(ResourceStrings.StringTable.GetString(8552)).Value = 5

                .Range(ResourceStrings.StringTable.GetString(8568)).Value = ResourceStrings.StringTable.GetString(521254)

                .Range(ResourceStrings.StringTable.GetString(8738)).Value = 6

                .Range(ResourceStrings.StringTable.GetString(8754)).Value = ResourceStrings.StringTable.GetString(112188)

                .Range(ResourceStrings.StringTable.GetString(8762)).Value = ResourceStrings.StringTable.GetString(521266)

                .Range(ResourceStrings.StringTable.GetString(8778)).Value = 6

                .Range(ResourceStrings.StringTable.GetString(8786)).Value = ResourceStrings.StringTable.GetString(112188)

                .Range(ResourceStrings.StringTable.GetString(8794)).Value = ResourceStrings.StringTable.GetString(521266)

                .Range(ResourceStrings.StringTable.GetString(8964)).Value = 7

                .Range(ResourceStrings.StringTable.GetString(8988)).Value = ResourceStrings.StringTable.GetString(521276)

                .Range(ResourceStrings.StringTable.GetString(9004)).Value = 7

                .Range(ResourceStrings.StringTable.GetString(9020)).Value = ResourceStrings.StringTable.GetString(521276)

                .Range(ResourceStrings.StringTable.GetString(9190)).Value = 8

                .Range(ResourceStrings.StringTable.GetString(9240)).Value = ResourceStrings.StringTable.GetString(521286)

                .Range(ResourceStrings.StringTable.GetString(9308)).Value = 8

                .Range(ResourceStrings.StringTable.GetString(9376)).Value = ResourceStrings.StringTable.GetString(521286)

                .Range(ResourceStrings.StringTable.GetString(28674)).Value = 9

                .Range(ResourceStrings.StringTable.GetString(111008)).Value = ResourceStrings.StringTable.GetString(521296)

                .Range(ResourceStrings.StringTable.GetString(111028)).Value = 9

                .Range(ResourceStrings.StringTable.GetString(111038)).Value = ResourceStrings.StringTable.GetString(112188)

                .Range(ResourceStrings.StringTable.GetString(116306)).Value = ResourceStrings.StringTable.GetString(521296)

                .Range(ResourceStrings.StringTable.GetString(28712)).Value = 10

                .Range(ResourceStrings.StringTable.GetString(111086)).Value = ResourceStrings.StringTable.GetString(521306)

                .Range(ResourceStrings.StringTable.GetString(111106)).Value = 10

                .Range(ResourceStrings.StringTable.GetString(116326)).Value = ResourceStrings.StringTable.GetString(521306)

                .Range(ResourceStrings.StringTable.GetString(28750)).Value = 11

                .Range(ResourceStrings.StringTable.GetString(111186)).Value = ResourceStrings.StringTable.GetString(521316)

                .Range(ResourceStrings.StringTable.GetString(111206)).Value = 11

                .Range(ResourceStrings.StringTable.GetString(116360)).Value = ResourceStrings.StringTable.GetString(521316)

                .Range(ResourceStrings.StringTable.GetString(28790)).Value = 12

                .Range(ResourceStrings.StringTable.GetString(111234)).Value = ResourceStrings.StringTable.GetString(521328)

                .Range(ResourceStrings.StringTable.GetString(111254)).Value = 12

                .Range(ResourceStrings.StringTable.GetString(116380)).Value = ResourceStrings.StringTable.GetString(521328)

                .Range(ResourceStrings.StringTable.GetString(28824)).Value = 13

                .Range(ResourceStrings.StringTable.GetString(111302)).Value = ResourceStrings.StringTable.GetString(521340)

                .Range(ResourceStrings.StringTable.GetString(111322)).Value = 13

                .Range(ResourceStrings.StringTable.GetString(116410)).Value = ResourceStrings.StringTable.GetString(521340)

                ' The last two writes have no number beside them and use text keys that appear
                ' nowhere else in this sheet.
                .Range(ResourceStrings.StringTable.GetString(28858)).Value = ResourceStrings.StringTable.GetString(521350)

                .Range(ResourceStrings.StringTable.GetString(116460)).Value = ResourceStrings.StringTable.GetString(521396)

            End With

            ' Gridline display belongs to the window, not the sheet, so this depends on the new
            ' workbook's window still being active.
            ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False

            With mysheet

                ' Row height and column width are set for the whole sheet first, so the later
                ' changes to column 5 and row 15 override only those.
                .Rows.RowHeight = 22

                .Columns.ColumnWidth = 12

                ' Late-bound call: the property name is read from StringTable at run time and set
                ' to 5 on column 5 only; a wrong name fails only at run time and is handled by the
                ' Catch.
                CallByName(.Columns(5), ResourceStrings.StringTable.GetString(9766), CallType.Let, 5)

                .Range(ResourceStrings.StringTable.GetString(521440)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

                ' Merging keeps only the upper-left cell's value, so text written earlier to other
                ' cells of this range would not survive.
                .Range(ResourceStrings.StringTable.GetString(521470)).Merge()

                ' Vertical centering applies to every cell, while horizontal centering below
                ' applies only to one range.
                .Cells.VerticalAlignment = Excel.Constants.xlCenter

                .Range(ResourceStrings.StringTable.GetString(521550)).HorizontalAlignment = Excel.Constants.xlCenter

                ' HPageBreaks.Add puts the break above the given cell, so printed pages start at
                ' rows 1, 4 and 10, plus any automatic breaks Excel adds after that.
                .HPageBreaks.Add(.Cells(4, 1))

                .HPageBreaks.Add(.Cells(10, 1))

            End With

            '页边距

            With mysheet.PageSetup

                ' Margins are in points; zero left and right gives the printed columns the full
                ' paper width.
                .LeftMargin = 0

                .RightMargin = 0

            End With

            ' Zoom is also a window setting, like the gridline switch above.
            ExcelHelper.ExcelApp.ActiveWindow.Zoom = 100

            ' Two-step late binding: first get a sub-object of row 15 by its StringTable name,
            ' then set one of its properties to True; the next line uses the same path to set a
            ' numeric value.
            CallByName(CallByName(mysheet.Rows(15), ResourceStrings.StringTable.GetString(7732), CallType.Get), ResourceStrings.StringTable.GetString(88546), CallType.Let, True)

            CallByName(CallByName(mysheet.Rows(15), ResourceStrings.StringTable.GetString(7732), CallType.Get), ResourceStrings.StringTable.GetString(163550), CallType.Let, -16776961)

            ' Restores redraw only on the success path, after all writes and formatting are done.
            ExcelHelper.ExcelApp.ScreenUpdating = True

            ' Clearing the local reference ends this method's hold on the COM sheet, while the
            ' workbook stays open in Excel for the user.
            mysheet = Nothing

        Catch ex As Exception

            ' MsgErr is called with no arguments, so the details in ex are not passed on from
            ' here.
            ExcelHelper.MsgErr()

        End Try

    End Sub

End Class
