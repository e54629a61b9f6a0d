Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when Command81 is clicked. The scope radios pick one of three branches: the selection,
    ''' the active sheet or every worksheet. In each branch, matching rows and columns are gathered
    ''' into one Union range per direction and then deleted in a single call, so no row or column
    ''' index moves while the loop is still scanning.
    ''' </summary>
    Private Sub RemoveBlankRowsAndColumns(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command81.Click
        Dim lastRow As Integer
        Dim i As Integer
        Dim j As Integer
        Dim columnsToDelete As Excel.Range
        Dim cell As Excel.Range
        Dim targetRange As Excel.Range
        Dim wholeSheetSelected As Boolean
        Dim app As Excel.Application
        Dim sheet As Object
        Dim lastCell As Object
        Dim workSheet As Excel.Worksheet
        Dim activeSheet As Excel.Worksheet
        Dim lastColumn As Integer
        Dim rowsToDelete As Excel.Range

        ' Holding key 17 (Ctrl, as elsewhere in this form) shows a MessageDialog tagged with a
        ' property of the clicked control and does nothing else.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim helpForm As New MessageDialog
            TagWriter.Invoke(helpForm, CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get), TagWriter.Tag)
            ControlBinder.Invoke(helpForm, ControlBinder.Show)
            Exit Sub
        End If

        Try
            ' scopeText names the chosen scope in both the confirmation and the final message. If
            ' no radio is checked it stays empty, none of the three branches below run, and the
            ' closing messages still appear.
            Dim scopeText As String = ""

            If SelectionRadio.Checked Then
                scopeText = CStr(GetLocalizedString(17996))
            End If
            If ActiveSheetRadio.Checked Then
                scopeText = CStr(GetLocalizedString(17972))
            End If
            If WorkbookRadio.Checked Then
                scopeText = ResourceLoader.StringResources.GetString(90910)
            End If

            ' Answering No exits before Excel is touched. The variable i is reused later as the
            ' worksheet counter.
            i = MsgBox(ResourceLoader.StringResources.GetString(543810) & scopeText & CStr(GetLocalizedString(543824)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(543842))
            If i = MsgBoxResult.No Then Exit Sub

            app = ExcelTools.ExcelHelper.ExcelApp
            activeSheet = app.ActiveSheet

            If SelectionRadio.Checked Then
                targetRange = app.Selection
                ' This comparison must run before the Intersect below. After the intersection the
                ' address shrinks to the used part, so a whole-sheet selection could no longer be
                ' recognised.
                If targetRange.Address = app.Cells.Address Then
                    wholeSheetSelected = True
                End If
                ' The per-cell loops only scan cells inside the used range. A selection lying
                ' wholly outside it gives Nothing, and the method leaves without any message.
                targetRange = app.Intersect(app.Selection, activeSheet.UsedRange)
                If targetRange Is Nothing Then Exit Sub

                If IsSheetProtected(activeSheet) Then
                    MsgBox(GetLocalizedString(543854), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If

                rowsToDelete = Nothing
                ' The backup is taken after the protection check and before any deletion, so a
                ' protected sheet is never backed up.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(targetRange, 4)
                ' A row is added once for every selected cell in it. Union of a row with itself
                ' gives the same row, so duplicates are harmless. For example, with B3:D3 selected
                ' and row 3 hidden, the three cells all add row 3, and the result is row 3.
                For Each cell In targetRange
                    If cell.EntireRow.Hidden Then
                        If rowsToDelete Is Nothing Then
                            rowsToDelete = app.Rows(cell.Row)
                        Else
                            rowsToDelete = app.Union(rowsToDelete, app.Rows(cell.Row))
                        End If
                    End If
                Next

                columnsToDelete = Nothing
                ' Columns are gathered before any deletion. Deleting whole rows below does not
                ' shift columns, so this range still points at the right columns afterwards.
                For Each cell In targetRange
                    If cell.EntireColumn.Hidden Then
                        If columnsToDelete Is Nothing Then
                            columnsToDelete = app.Columns(cell.Column)
                        Else
                            columnsToDelete = app.Union(columnsToDelete, app.Columns(cell.Column))
                        End If
                    End If
                Next

                If rowsToDelete IsNot Nothing Then
                    ' Each deletion is recorded before Delete runs, while the range still exists.
                    ' The flag is True for rows and False for columns.
                    ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(rowsToDelete, True)
                    rowsToDelete.Delete()
                End If
                If columnsToDelete IsNot Nothing Then
                    ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(columnsToDelete, False)
                    columnsToDelete.Delete()
                End If

                ' Only a whole-sheet selection unhides every row and column of the active sheet. A
                ' partial selection leaves hidden rows and columns outside it as they are.
                If wholeSheetSelected Then
                    app.Rows.Hidden = False
                    app.Columns.Hidden = False
                End If
            End If

            If ActiveSheetRadio.Checked Then
                workSheet = activeSheet
                If IsSheetProtected(workSheet) Then
                    MsgBox(GetLocalizedString(543854), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Exit Sub
                End If

                ExcelTools.ExcelHelper.UndoRecord.BackupRange(workSheet.UsedRange, 4)
                ' Cells(Count) of the used range is its bottom-right cell. A property of that cell
                ' bounds the row loop, and another bounds the column loop.
                lastRow = CInt(CallByName(workSheet.UsedRange.Cells(workSheet.UsedRange.Cells.Count), ResourceLoader.StringResources.GetString(12928), CallType.Get))
                lastColumn = CInt(CallByName(workSheet.UsedRange.Cells(workSheet.UsedRange.Cells.Count), CStr(GetLocalizedString(13948)), CallType.Get))

                rowsToDelete = Nothing
                ' The scan starts at row 1 rather than at the first row of the used range, and
                ' tests each row for the property named by resource 10732.
                For j = 1 To lastRow
                    If CBool(CallByName(workSheet.Rows(j), ResourceLoader.StringResources.GetString(10732), CallType.Get)) Then
                        If rowsToDelete Is Nothing Then
                            rowsToDelete = workSheet.Rows(j)
                        Else
                            rowsToDelete = ExcelTools.ExcelHelper.ExcelApp.Union(rowsToDelete, workSheet.Rows(j))
                        End If
                    End If
                Next

                columnsToDelete = Nothing
                For j = 1 To lastColumn
                    If CBool(CallByName(workSheet.Columns(j), ResourceLoader.StringResources.GetString(10732), CallType.Get)) Then
                        If columnsToDelete Is Nothing Then
                            columnsToDelete = workSheet.Columns(j)
                        Else
                            columnsToDelete = ExcelTools.ExcelHelper.ExcelApp.Union(columnsToDelete, workSheet.Columns(j))
                        End If
                    End If
                Next

                If rowsToDelete IsNot Nothing Then
                    ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(rowsToDelete, True)
                    rowsToDelete.Delete()
                End If
                If columnsToDelete IsNot Nothing Then
                    ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(columnsToDelete, False)
                    columnsToDelete.Delete()
                End If

                ' After the deletions, every row and column of the sheet is set to not hidden.
                workSheet.Rows.Hidden = False
                workSheet.Columns.Hidden = False
                workSheet = Nothing
            End If

            If WorkbookRadio.Checked Then
                ' The whole workbook is backed up once, before any sheet changes. Deleting rows
                ' and columns does not change Worksheets.Count, so the loop bound stays valid.
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(app.ActiveWorkbook, 5)
                For i = 1 To app.Worksheets.Count
                    sheet = app.Worksheets(i)
                    ' A sheet for which this property is true gets the protection message,
                    ' prefixed with another sheet property. That sheet is skipped, and the loop
                    ' goes on to the next one.
                    If CBool(CallByName(sheet, ResourceLoader.StringResources.GetString(45514), CallType.Get)) Then
                        MsgBox(CallByName(sheet, ResourceLoader.StringResources.GetString(11956), CallType.Get) & GetLocalizedString(543854), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Else
                        ' The sheet is held as Object, so each step is a late-bound CallByName.
                        ' The cell this returns supplies lastRow, and the lookup is repeated to
                        ' get lastColumn.
                        lastCell = CallByName(CallByName(sheet, CStr(GetLocalizedString(52516)), CallType.Get), CStr(GetLocalizedString(45380)), CallType.Get, CallByName(CallByName(CallByName(sheet, CStr(GetLocalizedString(52516)), CallType.Get), CStr(GetLocalizedString(45380)), CallType.Get), ResourceLoader.StringResources.GetString(35678), CallType.Get))
                        lastRow = CInt(CallByName(lastCell, ResourceLoader.StringResources.GetString(12928), CallType.Get))
                        lastCell = CallByName(CallByName(sheet, ResourceLoader.StringResources.GetString(52516), CallType.Get), ResourceLoader.StringResources.GetString(45380), CallType.Get, CallByName(CallByName(CallByName(sheet, ResourceLoader.StringResources.GetString(52516), CallType.Get), CStr(GetLocalizedString(45380)), CallType.Get), ResourceLoader.StringResources.GetString(35678), CallType.Get))
                        lastColumn = CInt(CallByName(lastCell, ResourceLoader.StringResources.GetString(13948), CallType.Get))

                        rowsToDelete = Nothing
                        For j = 1 To lastRow
                            If CBool(CallByName(CallByName(sheet, CStr(GetLocalizedString(52538)), CallType.Get, j), ResourceLoader.StringResources.GetString(10732), CallType.Get)) Then
                                If rowsToDelete Is Nothing Then
                                    rowsToDelete = CallByName(sheet, ResourceLoader.StringResources.GetString(52538), CallType.Get, j)
                                Else
                                    rowsToDelete = ExcelTools.ExcelHelper.ExcelApp.Union(rowsToDelete, CallByName(sheet, CStr(GetLocalizedString(52538)), CallType.Get, j))
                                End If
                            End If
                        Next

                        columnsToDelete = Nothing
                        For j = 1 To lastColumn
                            If CBool(CallByName(CallByName(sheet, CStr(GetLocalizedString(110238)), CallType.Get, j), ResourceLoader.StringResources.GetString(10732), CallType.Get)) Then
                                If columnsToDelete Is Nothing Then
                                    columnsToDelete = CallByName(sheet, CStr(GetLocalizedString(110238)), CallType.Get, j)
                                Else
                                    columnsToDelete = ExcelTools.ExcelHelper.ExcelApp.Union(columnsToDelete, CallByName(sheet, ResourceLoader.StringResources.GetString(110238), CallType.Get, j))
                                End If
                            End If
                        Next

                        If rowsToDelete IsNot Nothing Then
                            ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(rowsToDelete, True)
                            rowsToDelete.Delete()
                        End If
                        If columnsToDelete IsNot Nothing Then
                            ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(columnsToDelete, False)
                            columnsToDelete.Delete()
                        End If

                        ' After the deletions, the tested property is set to False through a
                        ' late-bound Let on all rows and then all columns of this sheet.
                        CallByName(CallByName(sheet, CStr(GetLocalizedString(52538)), CallType.Get), ResourceLoader.StringResources.GetString(10732), CallType.Let, False)
                        CallByName(CallByName(sheet, ResourceLoader.StringResources.GetString(110238), CallType.Get), CStr(GetLocalizedString(10732)), CallType.Let, False)
                    End If
                    sheet = Nothing
                Next
            End If

            app = Nothing
            ' The operation is recorded once, after whichever branch ran, and only if no exception
            ' occurred.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(543890))
            MsgBox(scopeText & ResourceLoader.StringResources.GetString(543910), MsgBoxStyle.Information, GetLocalizedString(3290))
            ' With chk_PLnotClosing checked the form stays open and is reactivated; otherwise it
            ' closes.
            If chk_PLnotClosing.Checked Then
                ControlBinder.Invoke(Me, ControlBinder.Activate)
            Else
                ControlBinder.Invoke(Me, ControlBinder.Close)
            End If
        Catch ex As Exception
            ' Any failure ends up here. Deletions already carried out stay in the workbook, and no
            ' operation is recorded for them.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub
End Class
