' Out of the build: the handlers of ExcelToolboxRibbon.HelpAndAbout.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.HelpAndAbout.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop
Imports ResourceStrings

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' A linear search of the gallery's buttons by Name. It returns the index of the first match,
    ''' so duplicate names resolve to the lowest index, and it returns -1 when nothing matches or
    ''' the gallery is empty.
    ''' </summary>
    Public Function POS(RG As RibbonGallery, Name As String) As Integer
        Dim index As Integer = -1
        For i As Integer = 0 To RG.Buttons.Count - 1
            If Name = RG.Buttons(i).Name Then
                index = i
                Exit For
            End If
        Next
        Return index
    End Function

    Private Sub OnFormatWorkbookClick(sender As Object, e As RibbonControlEventArgs) Handles SortButton.Click
        Dim rowCount, colCount As Integer
        Dim sheetAdded As Boolean
        Dim app As Excel.Application
        Dim cells As Excel.Range

        ' The key test comes first, so a negative GetKeyState(17) only shows MessageDialog and
        ' never touches a workbook.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim itemFrm As New MessageDialog With {.Tag = sender.Tag}
            itemFrm.Show()
            Exit Sub
        End If

        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(Messages.GetString(241056), MsgBoxStyle.Critical, Messages.GetString(572))
                Exit Sub
            End If

            sheetAdded = False
            app = ExcelTools.ExcelHelper.ExcelApp
            app.ScreenUpdating = False

            ' These are the sheet's full row and column counts, not its used range, and every
            ' range below is sized from them.
            rowCount = app.Cells.Rows.Count
            colCount = app.Cells.Columns.Count
            ' Both tests are late-bound property reads compared with stored strings; the second
            ' compares A1 with a string built around rowCount. Only when both hold is a sheet
            ' added. Excel activates that new sheet, so it is the one formatted below, and
            ' sheetAdded is passed to RegisterSheet.
            If CallByName(CallByName(app.ActiveSheet, Messages.GetString(5908), CallType.Get), Messages.GetString(5930), CallType.Get) = Messages.GetString(5948) AndAlso CallByName(app.Cells(1, 1), Messages.GetString(22984), CallType.Get) <> Messages.GetString(310904) & CStr(rowCount) & Messages.GetString(10506) Then
                app.Worksheets.Add()
                sheetAdded = True
            End If

            ' These settings apply to every cell of the active sheet: font, unlocking, number
            ' format and a column width of 22. Then three late-bound settings (5, 25, True) go to
            ' the rows picked by a stored key.
            cells = app.Cells
            cells.Font.Name = Messages.GetString(310920)
            cells.Locked = False
            cells.NumberFormatLocal = Messages.GetString(32786)
            cells.ColumnWidth = 22
            CallByName(CallByName(cells.Rows(Messages.GetString(167128)), Messages.GetString(65446), CallType.Get), Messages.GetString(180338), CallType.Let, 5)
            CallByName(cells.Rows(Messages.GetString(167128)), Messages.GetString(36878), CallType.Let, 25)
            CallByName(cells.Rows(Messages.GetString(167128)), Messages.GetString(310934), CallType.Let, True)
            cells = Nothing

            ' The addresses are A1-style without $ signs. On a sheet of 1048576 rows and 16384
            ' columns, A1 gets A3:XFD1048576 and A2 gets A3:A1048576, each wrapped between two
            ' stored strings.
            CallByName(app.Cells(1, 1), Messages.GetString(22984), CallType.Let, Messages.GetString(22750) & app.Range(app.Cells(3, 1), app.Cells(rowCount, colCount)).Address(False, False, Excel.XlReferenceStyle.xlA1) & Messages.GetString(10506))
            CallByName(app.Cells(2, 1), Messages.GetString(22984), CallType.Let, Messages.GetString(22750) & app.Range(app.Cells(3, 1), app.Cells(rowCount, 1)).Address(False, False, Excel.XlReferenceStyle.xlA1) & Messages.GetString(10506))
            ' The argument range stops at column 100 once the sheet has more than 255 columns, so
            ' 16384 columns give A2:CV2. A sheet of 200 columns keeps all 200.
            CallByName(app.Cells(2, 1), Messages.GetString(23002), CallType.Method, app.Range(app.Cells(2, 1), app.Cells(2, IIf(colCount > 255, 100, colCount))))
            app.ScreenUpdating = True

            ' With title rows, rows 1 to 4 and column A stay frozen and the view scrolls so row 2
            ' is at the top; without them, rows 1 to 2 and column A stay frozen.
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

            CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(3, 1), Messages.GetString(27216), CallType.Method)
            ExcelHelpers.SheetTools.RegisterSheet(CStr(CallByName(app.ActiveSheet, Messages.GetString(1356), CallType.Get)), sheetAdded)
            ExcelHelpers.SheetTools.ShowStatus(Messages.GetString(310950))
            app = Nothing
        Catch ex As Exception
            ' app is still Nothing if the failure came before it was assigned, and the check
            ' avoids a second error here.
            If app IsNot Nothing Then app.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, Messages.GetString(572))
        End Try
    End Sub

    ''' <summary>
    ''' NoticeForm or MessageDialog, chosen by the same key test. It has no Handles clause, and the
    ''' dialog's Tag is set after construction.
    ''' </summary>
    Private Sub OnShowHelpClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim noticeFrm As New NoticeForm With {.Tag = sender.Tag}
            noticeFrm.Show()
        Else
            Dim itemFrm As New MessageDialog
            itemFrm.Tag = sender.Tag
            itemFrm.Show()
        End If
    End Sub
End Class
