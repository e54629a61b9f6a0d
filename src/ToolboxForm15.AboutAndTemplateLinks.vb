' Two link-label handlers for the toolbox form. One sets up and opens a WorksheetToolForm. The
' other builds a sample worksheet in a new workbook through the ExcelApp exposed by
' ExcelTools.ExcelHelper. It writes numbers, label text and a formula at addresses obtained from
' numeric lookups, then applies sheet-wide formatting. Screen updating is off from before the
' first write until after the last format step, and any exception is reported through
' ExcelHelper.MsgErr.
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Text
Imports System.Math

Imports System.Windows.Forms

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub OnAboutLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim obj As New WorksheetToolForm()
        ' The value ObjectAccessor reads from LinkLabel2 goes to TagWriter together with the new
        ' form before ControlBinder is invoked with that form, so the form receives it first.
        TagWriter.Invoke(obj, ObjectAccessor.Invoke(LinkLabel2, ObjectAccessor.Tag), TagWriter.Tag)
        ControlBinder.Invoke(obj, ControlBinder.Show)
    End Sub

    Private Sub OnTemplateLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            ' Workbooks.Add makes the new workbook active, so ActiveSheet on the next line is a
            ' sheet of that workbook; the CType throws if the active sheet is not a worksheet.
            ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            Dim n As Excel.Worksheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            ' Turning off screen updating spares Excel a redraw for each of the many single-cell
            ' writes below.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' The numbers 1 to 5 go into five cells. Every address here and below comes from a
            ' keyed lookup, through either BoxInt or ResourceLoader.StringResources.GetString, and
            ' the two are used interchangeably for the same kind of argument.
            n.Range(BoxInt(8166)).Value = 1
            n.Range(BoxInt(8512)).Value = 2
            n.Range(BoxInt(8738)).Value = 3
            n.Range(BoxInt(28712)).Value = 4
            n.Range(ResourceLoader.StringResources.GetString(28790)).Value = 5
            n.Range(ResourceLoader.StringResources.GetString(8260)).Value = ResourceLoader.StringResources.GetString(522098)
            n.Range(BoxInt(28516)).Value = ResourceLoader.StringResources.GetString(113664)
            n.Range(BoxInt(28540)).Value = ResourceLoader.StringResources.GetString(522120)
            n.Range(BoxInt(31820)).Value = BoxInt(522128)
            n.Range(ResourceLoader.StringResources.GetString(31836)).Value = ResourceLoader.StringResources.GetString(522136)
            n.Range(ResourceLoader.StringResources.GetString(8174)).Value = ResourceLoader.StringResources.GetString(490774)
            n.Range(BoxInt(31906)).Value = ResourceLoader.StringResources.GetString(522144)
            ' From here each label cell is followed by a number cell, rising by 100 from 100 to
            ' 1300. Keys 522144, 522152 and 522160 recur, so the same label text repeats across
            ' groups.
            n.Range(BoxInt(31914)).Value = 100
            n.Range(ResourceLoader.StringResources.GetString(7854)).Value = ResourceLoader.StringResources.GetString(522152)
            n.Range(BoxInt(7874)).Value = 200
            n.Range(BoxInt(8310)).Value = ResourceLoader.StringResources.GetString(522160)
            n.Range(BoxInt(8318)).Value = 300
            n.Range(ResourceLoader.StringResources.GetString(8528)).Value = BoxInt(522168)
            n.Range(BoxInt(8536)).Value = BoxInt(522160)
            n.Range(ResourceLoader.StringResources.GetString(8544)).Value = 400
            n.Range(ResourceLoader.StringResources.GetString(8754)).Value = BoxInt(490790)
            n.Range(BoxInt(8762)).Value = ResourceLoader.StringResources.GetString(522176)
            n.Range(ResourceLoader.StringResources.GetString(8770)).Value = 500
            n.Range(ResourceLoader.StringResources.GetString(8988)).Value = BoxInt(522144)
            n.Range(ResourceLoader.StringResources.GetString(8996)).Value = 600
            n.Range(ResourceLoader.StringResources.GetString(9240)).Value = ResourceLoader.StringResources.GetString(522152)
            n.Range(BoxInt(9274)).Value = 700
            n.Range(ResourceLoader.StringResources.GetString(111008)).Value = BoxInt(522160)
            n.Range(ResourceLoader.StringResources.GetString(111018)).Value = 800
            n.Range(ResourceLoader.StringResources.GetString(28740)).Value = BoxInt(306578)
            n.Range(BoxInt(111086)).Value = ResourceLoader.StringResources.GetString(522152)
            n.Range(BoxInt(111096)).Value = 900
            n.Range(BoxInt(111186)).Value = ResourceLoader.StringResources.GetString(522160)
            n.Range(BoxInt(111196)).Value = 1000
            n.Range(ResourceLoader.StringResources.GetString(28814)).Value = BoxInt(522186)
            n.Range(ResourceLoader.StringResources.GetString(111234)).Value = ResourceLoader.StringResources.GetString(522144)
            n.Range(BoxInt(111244)).Value = 1100
            n.Range(ResourceLoader.StringResources.GetString(111302)).Value = ResourceLoader.StringResources.GetString(522152)
            n.Range(ResourceLoader.StringResources.GetString(111312)).Value = 1200
            n.Range(BoxInt(116430)).Value = BoxInt(522160)
            n.Range(ResourceLoader.StringResources.GetString(116440)).Value = 1300
            n.Range(BoxInt(28894)).Value = BoxInt(9198)
            n.Range(BoxInt(32872)).Value = BoxInt(522194)
            ' Formula rather than Value is assigned, so Excel evaluates the text instead of
            ' storing it literally.
            n.Range(ResourceLoader.StringResources.GetString(32608)).Formula = ResourceLoader.StringResources.GetString(522270)
            ' The active window belongs to the newly added workbook, so only its gridlines are
            ' hidden.
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ' Rows and Columns cover the whole sheet, so every row gets height 20 and every column
            ' width 12.
            n.Rows.RowHeight = 20
            n.Columns.ColumnWidth = 12
            n.Range(BoxInt(522298)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            n.Range(BoxInt(522314)).Merge()
            ' Cells spans the entire sheet for vertical centring, while horizontal centring on the
            ' next line reaches only one looked-up range.
            n.Cells.VerticalAlignment = XlConstants.xlCenter
            n.Range(ResourceLoader.StringResources.GetString(522460)).HorizontalAlignment = XlConstants.xlCenter
            ' ColorIndex values 19 and 24 select entries in the workbook's colour palette rather
            ' than RGB colours.
            n.Range(BoxInt(522476)).Interior.ColorIndex = 19
            n.Range(BoxInt(522506)).Interior.ColorIndex = 24
            n.Range(ResourceLoader.StringResources.GetString(522522)).Font.Bold = True
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ' MsgErr is called without the caught exception, so any detail it shows comes from its
            ' own code.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
