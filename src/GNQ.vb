' Handlers for the GNQ ribbon buttons. Each one runs its action only when
' WorkbookHelpers.AddInHelpers.GetKeyState(17) returns a non-negative value; otherwise it opens a
' MessageDialog whose Tag is copied from the clicked control. Most handlers just create and show
' one dialog. BuildReportSheet works through the shared ExcelHelper.ExcelApp instance: it turns
' off screen updating, picks a sheet, formats every cell, writes formulas into A1 and A2, freezes
' panes, and registers the sheet with RangeOps. It reads ExcelHelper.UseTitleRows to decide how
' many rows to freeze.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel
Imports AddInHost
Imports ExcelHelpers

Partial Public Class GNQ

    Private Sub BuildReportSheet(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim toolFrm As ToolForm
        Dim sheetAdded As Boolean
        Dim colCount As Integer, rowCount As Integer
        Dim app As Excel.Application
        Dim allCells As Excel.Range
        ' The same non-negative GetKeyState(17) test gates all eight handlers in this class. A
        ' negative result sends each one to the MessageDialog branch instead.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                ' This check runs before ScreenUpdating is turned off, so the early exit leaves
                ' screen updating as it was.
                If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox("单位未安装工具箱。不能使用。", MsgBoxStyle.Critical, "提示")
                    Exit Sub
                End If
                sheetAdded = False
                app = ExcelTools.ExcelHelper.ExcelApp
                app.ScreenUpdating = False
                ' The same helper supplies both bounds. They become the last row and last column
                ' of the data area, which starts at row 3.
                rowCount = GetListColumnCount(app.Cells.Rows)
                colCount = GetListColumnCount(app.Cells.Columns)
                ' A new sheet is added only when both tests fail: the active sheet's late-bound
                ' property differs from the expected text, and A1 lacks the expected formula
                ' ending in rowCount. Otherwise the active sheet is reformatted in place.
                ' sheetAdded carries this choice to RegisterSheet.
                If CallByName(CallByName(app.ActiveSheet, StringTable.StringTable.GetText(16682), CallType.Get), StringTable.StringTable.GetText(16704), CallType.Get) <> StringTable.StringTable.GetText(16722) AndAlso app.Cells(1, 1).Formula <> StringTable.StringTable.GetText(16752) & CStr(rowCount) & ")" Then
                    app.Sheets.Add()
                    sheetAdded = True
                End If
                allCells = app.Cells
                allCells.Font.Name = StringTable.StringTable.GetText(16776)
                allCells.Locked = False
                ' "@" gives every cell the text format.
                allCells.NumberFormatLocal = "@"
                allCells.ColumnWidth = 22
                ' The same row selector is passed to three late-bound property assignments, with
                ' values 5, 25 and True.
                CallByName(CallByName(allCells.Rows(StringTable.StringTable.GetText(16814)), StringTable.StringTable.GetText(16824), CallType.Get), StringTable.StringTable.GetText(16836), CallType.Let, 5)
                CallByName(allCells.Rows(StringTable.StringTable.GetText(16814)), StringTable.StringTable.GetText(16860), CallType.Let, 25)
                CallByName(allCells.Rows(StringTable.StringTable.GetText(16814)), StringTable.StringTable.GetText(16882), CallType.Let, True)
                allCells = Nothing
                ' For example, rowCount 100 and colCount 5 put a formula over "A3:E100" in A1 and
                ' one over "A3:A100" in A2. Address(False, False) gives relative references
                ' without dollar signs.
                app.Cells(1, 1).Formula = StringTable.StringTable.GetText(16898) & app.Range(app.Cells(3, 1), app.Cells(rowCount, colCount)).Address(False, False) & ")"
                app.Cells(2, 1).Formula = StringTable.StringTable.GetText(16898) & app.Range(app.Cells(3, 1), app.Cells(rowCount, 1)).Address(False, False) & ")"
                ' The target row is A2 across colCount columns, capped when colCount exceeds 255.
                ' With 20 columns it is A2:T2; with 300 it becomes A2:CV2, which is 100 columns.
                CallByName(app.Cells(2, 1), StringTable.StringTable.GetText(16912), CallType.Method, app.Range(app.Cells(2, 1), app.Cells(2, IIf(colCount > 255, 100, colCount))))
                app.ScreenUpdating = True
                ' With title rows, four rows are frozen and the view scrolls so row 2 is at the
                ' top. Otherwise only rows 1 and 2 are frozen. Column A is frozen in both cases.
                If ExcelTools.ExcelHelper.UseTitleRows Then
                    app.ActiveWindow.SplitRow = 4
                Else
                    app.ActiveWindow.SplitRow = 2
                End If
                app.ActiveWindow.SplitColumn = 1
                app.ActiveWindow.FreezePanes = True
                If ExcelTools.ExcelHelper.UseTitleRows Then
                    ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.ScrollRow = 2
                End If
                CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1), StringTable.StringTable.GetText(16932), CallType.Method)
                ' After Sheets.Add the new sheet is active, so this always registers whichever
                ' sheet was just formatted.
                RangeOps.RegisterSheet(CStr(CallByName(app.ActiveSheet, StringTable.StringTable.GetText(16948), CallType.Get)), sheetAdded)
                ShowStatusText(StringTable.StringTable.GetText(16960))
                app = Nothing
            Catch ex As Exception
                ' app is still Nothing if the failure came before its assignment. The test stops a
                ' second exception from being raised inside the handler.
                If app IsNot Nothing Then app.ScreenUpdating = True
                MsgBox(ex.Message, MsgBoxStyle.Information, "提示")
            End Try
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowProgressDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As ProgressDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New ProgressDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowRecordDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As RecordDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New RecordDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowExportDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As ExportDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New ExportDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowFilterDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As FilterDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New FilterDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowHelpDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As HelpDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New HelpDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, the form variable is declared inside the allowed branch, but the
    ''' flow is the same.
    ''' </summary>
    Private Sub ShowAboutDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New AboutDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

    Private Sub ShowOptionsDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim frm As OptionsDialog
        Dim toolFrm As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            frm = New OptionsDialog
            frm.Show()
        Else
            toolFrm = New MessageDialog
            toolFrm.Tag = sender.Tag
            toolFrm.Show()
        End If
    End Sub

End Class
