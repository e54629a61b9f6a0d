' Ribbon click handlers either open a modeless form or, when GetKeyState(17) returns a negative
' value, show a MessageDialog that carries the clicked control's Tag. CreateFormattedSheet uses
' the same test in reverse and then formats the whole grid of the active sheet. It writes two
' header rows of SUBTOTAL counts, freezes panes and records the sheet through
' SheetHelpers.Default. All Excel access goes through ExcelTools.ExcelHelper.ExcelApp, so at least
' one workbook must be open before formatting.
Imports Microsoft.Office.Interop

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' The panel openers differ only in the form they create. Each click builds a new instance and
    ''' calls Show, not ShowDialog, so the ribbon stays usable while the form is open.
    ''' </summary>
    Private Sub OpenExportPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ExportForm2
            o.Show()
        Else
            Dim f As New MessageDialog
            ' e is typed Object, so e.tag is resolved late at run time and takes the clicked
            ' control's Tag. It raises an error if the sender has no such member.
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenFilterPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New FilterForm2
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenPrintPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New PrintForm
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenSettingsPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New SettingsForm
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenListPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ListForm
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenViewPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ViewForm
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub OpenReportPanel(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim o As New ReportForm2
            o.Show()
        Else
            Dim f As New MessageDialog
            f.Tag = e.tag
            f.Show()
        End If
    End Sub

    Private Sub CreateFormattedSheet(ByVal e As Object, ByVal m As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' This is the same key test as in the openers, but here a negative result shows the dialog
        ' and exits before any sheet is touched.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim ff As New MessageDialog
            ff.Tag = e.tag
            ff.Show()
            Exit Sub
        End If
        Dim 有1个工作表 As Boolean
        Dim 行数 As Integer
        Dim 列数 As Integer
        Dim app As Excel.Application
        Dim rng As Excel.Range
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("前面没有保存为工作簿，请先设置好数据区域，保存文件后再，点按钮自动修饰!", MsgBoxStyle.Critical, "提示...")
                Exit Sub
            End If
            有1个工作表 = False
            app = ExcelTools.ExcelHelper.ExcelApp
            app.ScreenUpdating = False
            行数 = app.Cells.Rows.Count
            列数 = app.Cells.Columns.Count
            ' This detects a sheet this routine has already formatted. On a 1048576-row,
            ' 16384-column grid it writes A1 and fills row 2 out to column 100 (CV), so UsedRange
            ' is A1:CV2 and A1 counts A3:XFD1048576. In that case a new sheet is added and becomes
            ' active, and RecordSheet receives True.
            If app.ActiveSheet.UsedRange.Address = "$A$1:$CV$2" AndAlso app.Cells(1, 1).Formula = "=SUBTOTAL(3,A3:XFD" & 行数 & ")" Then
                app.Sheets.Add()
                有1个工作表 = True
            End If
            rng = app.Cells
            rng.Font.Name = "微软雅黑"
            rng.Locked = False
            ' The format "000000" pads numbers to six digits, so 42 shows as 000042.
            rng.NumberFormatLocal = "000000"
            rng.ColumnWidth = 22
            rng.Rows("1:2").Font.ColorIndex = 5
            rng.Rows("1:2").RowHeight = 25
            rng.Rows("1:2").WrapText = True
            rng = Nothing
            ' Address(False, False) gives a relative reference such as A3:XFD1048576, which is the
            ' text the check above compares against. SUBTOTAL with 3 counts non-empty visible
            ' cells, so rows hidden by a filter drop out of the count.
            app.Cells(1, 1).Formula = "=SUBTOTAL(3," & app.Range(app.Cells(3, 1), app.Cells(行数, 列数)).Address(False, False) & ")"
            app.Cells(2, 1).Formula = "=SUBTOTAL(3," & app.Range(app.Cells(3, 1), app.Cells(行数, 1)).Address(False, False) & ")"
            ' The relative range shifts per column during the fill, so B2 counts B3 down to the
            ' last row, and so on. Grids wider than 255 columns stop at column 100; narrower grids
            ' fill to their last column.
            app.Cells(2, 1).AutoFill(app.Range(app.Cells(2, 1), app.Cells(2, IIf(列数 > 255, 100, 列数))))
            app.ScreenUpdating = True
            If ExcelTools.ExcelHelper.UseTitleRows Then
                ' With title rows, four rows stay frozen; otherwise only the two count rows do.
                ' Column A is frozen in both cases.
                app.ActiveWindow.SplitRow = 4
            Else
                app.ActiveWindow.SplitRow = 2
            End If
            app.ActiveWindow.SplitColumn = 1
            app.ActiveWindow.FreezePanes = True
            If ExcelTools.ExcelHelper.UseTitleRows Then
                ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.ScrollRow = 2
            End If
            ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1).Select()
            SheetHelpers.Default.RecordSheet(CStr(app.ActiveSheet.Name), 有1个工作表)
            SheetHelpers.Default.WriteStatus("已生成格式化工作表")
            app = Nothing
        Catch ex As Exception
            ' app is still Nothing if the error came before it was assigned, so this guard avoids
            ' a second error. Otherwise screen updating would stay off after a failure.
            If app IsNot Nothing Then app.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示...")
        End Try
    End Sub
End Class
