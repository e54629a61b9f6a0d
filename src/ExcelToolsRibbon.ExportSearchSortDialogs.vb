' Ribbon click handlers that each open a tool form, unless GetKeyState(17) is negative (the Win32
' convention for a held key; 17 is the Control key code). In that case every handler shows a
' MessageDialog whose Tag is a property of the clicked control, read late-bound through
' CallByName. One handler also requires a registration code before its report.
' CreateFormattedSheet lays out a working sheet in the Excel instance held by
' ExcelTools.ExcelHelper. Member names passed to CallByName come from StringLookup ids, so each id
' must resolve to a real member name or the call fails at run time.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon
Imports EXCEL必备工具箱.AppContext
Imports EXCEL必备工具箱.StringResources
Partial Public Class ExcelToolsRibbon
    ''' <summary>
    ''' Plain click opens the About form; a Control-click opens the shared MessageDialog instead.
    ''' </summary>
    Private Sub OpenAboutOrPanel(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim aboutForm As New About
            aboutForm.Show()
        Else
            Dim panel As New MessageDialog
            ' The property name comes from the string table, so the Tag holds whatever that
            ' property of the ribbon control returns.
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' The Control-click panel check runs first, so it works even without a registration code.
    ''' </summary>
    Private Sub ApplyTagAndShowDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
            Exit Sub
        End If
        ' An empty registration code shows the ZCTIP dialog modally and stops, so the report form
        ' is reached only once a code is set.
        If ExcelTools.ExcelHelper.RegistrationCode = "" Then
            Dim tip As New ZCTIP
            tip.ShowDialog()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.RegistrationCode <> "" Then
            Dim report As New ReportForm
            report.Show()
        End If
    End Sub

    ''' <summary>
    ''' Builds a formatted sheet: it may add a sheet, styles every cell, writes range-based text
    ''' into A1 and A2, freezes panes and then hands off to RangeHelper.ApplySheetSetup.
    ''' </summary>
    Private Sub CreateFormattedSheet(sender As Object, e As RibbonControlEventArgs)
        Dim panel As TagForm
        Dim sheetAdded As Boolean
        Dim columnCount, rowCount As Integer
        Dim excelApp As Excel.Application
        Dim allCells As Excel.Range
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            panel = New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
            Exit Sub
        End If
        Try
            ' With no workbook open, ActiveSheet and Cells would fail, so the handler warns and
            ' exits early.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(18056), MsgBoxStyle.Critical, StringLookup.GetString(18102))
                Exit Sub
            End If
            sheetAdded = False
            excelApp = ExcelTools.ExcelHelper.ExcelApp
            ' Screen updating is switched off during the bulk formatting and restored both on
            ' success and in the Catch block.
            excelApp.ScreenUpdating = False
            ' These are the full grid sizes, for example 1048576 rows and 16384 columns in an xlsx
            ' sheet; the later addresses are built from them.
            rowCount = excelApp.Cells.Rows.Count
            columnCount = excelApp.Cells.Columns.Count
            ' A new sheet is added only when both late-bound checks differ from their lookup
            ' strings. sheetAdded records this and is passed on to ApplySheetSetup.
            If CallByName(CallByName(excelApp.ActiveSheet, StringLookup.GetString(18110), CallType.Get), StringLookup.GetString(18132), CallType.Get) <> StringLookup.GetString(18150) Then
                If CallByName(excelApp.Cells(1, 1), StringLookup.GetString(18162), CallType.Get) <> StringLookup.GetString(18180) & rowCount & StringLookup.GetString(18198) Then
                    excelApp.Sheets.Add()
                    sheetAdded = True
                End If
            End If
            allCells = excelApp.Cells
            allCells.Font.Name = StringLookup.GetString(18204)
            allCells.Locked = False
            allCells.NumberFormatLocal = StringLookup.GetString(18218)
            allCells.ColumnWidth = 22
            CallByName(CallByName(allCells.Rows(StringLookup.GetString(18242)), StringLookup.GetString(18252), CallType.Get), StringLookup.GetString(18264), CallType.Let, 5)
            CallByName(allCells.Rows(StringLookup.GetString(18242)), StringLookup.GetString(18288), CallType.Let, 25)
            CallByName(allCells.Rows(StringLookup.GetString(18242)), StringLookup.GetString(18310), CallType.Let, True)
            allCells = Nothing
            ' For an xlsx grid the embedded address is A3:XFD1048576, so A1's text covers
            ' everything from row 3 to the last cell.
            CallByName(excelApp.Cells(1, 1), StringLookup.GetString(18162), CallType.Let, StringLookup.GetString(18326) & excelApp.Range(excelApp.Cells(3, 1), excelApp.Cells(rowCount, columnCount)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(18198))
            ' A2 gets the same wrapper around column A only, for example A3:A1048576.
            CallByName(excelApp.Cells(2, 1), StringLookup.GetString(18162), CallType.Let, StringLookup.GetString(18326) & excelApp.Range(excelApp.Cells(3, 1), excelApp.Cells(rowCount, 1)).Address(False, False, Excel.XlReferenceStyle.xlA1) & StringLookup.GetString(18198))
            ' The target row is capped: with 16384 columns the range is A2:CV2 (100 columns). Only
            ' a grid of 255 columns or fewer uses its full width.
            CallByName(excelApp.Cells(2, 1), StringLookup.GetString(18340), CallType.Method, excelApp.Range(excelApp.Cells(2, 1), excelApp.Cells(2, IIf(columnCount > 255, 100, columnCount))))
            excelApp.ScreenUpdating = True
            ' With title rows the split sits below row 3 instead of row 1, and the view then
            ' scrolls to row 2.
            If ExcelTools.ExcelHelper.UseTitleRows Then
                excelApp.ActiveWindow.SplitRow = 4
            Else
                excelApp.ActiveWindow.SplitRow = 2
            End If
            excelApp.ActiveWindow.SplitColumn = 1
            excelApp.ActiveWindow.FreezePanes = True
            If ExcelTools.ExcelHelper.UseTitleRows Then
                ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.ScrollRow = 2
            End If
            ' The late-bound method runs on A3, the first cell below the two header rows.
            CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1), StringLookup.GetString(18360), CallType.Method)
            RangeHelper.RangeHelper.ApplySheetSetup(CStr(CallByName(excelApp.ActiveSheet, StringLookup.GetString(18376), CallType.Get)), sheetAdded)
            ShowStatus(StringLookup.GetString(18388))
            excelApp = Nothing
        Catch ex As Exception
            ' excelApp is still Nothing if the failure happened before it was assigned, so it is
            ' checked before screen updating is restored.
            If excelApp IsNot Nothing Then excelApp.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(18102))
        End Try
    End Sub

    ''' <summary>
    ''' Plain click opens SettingsForm; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub SetTagAndOpenSettings(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim settings As New SettingsForm
            settings.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens HelpForm2; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub ShowPanelAndHelp(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim help As New HelpForm2
            help.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens ExportForm modelessly; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub OpenExportDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim export As New ExportForm
            export.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens SearchForm; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub OpenSearchDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim search As New SearchForm
            search.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens FormatForm2; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub OpenFormatDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim format As New FormatForm2
            format.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens SortForm2; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub OpenSortDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim sort As New SortForm2
            sort.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub

    ''' <summary>
    ''' Plain click opens ColumnForm; a Control-click opens the tagged MessageDialog.
    ''' </summary>
    Private Sub OpenColumnDialog(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim columns As New ColumnForm
            columns.Show()
        Else
            Dim panel As New MessageDialog
            panel.Tag = CallByName(sender, StringLookup.GetString(17908), CallType.Get)
            panel.Show()
        End If
    End Sub
End Class
