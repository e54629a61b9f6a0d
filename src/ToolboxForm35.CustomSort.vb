' Sorts the rows of the stored selection by a ranking built from the distinct texts of one chosen
' column. A first pass reads that column inside the used part of the selection, normalizes each
' text per the two checkboxes, and keeps distinct values in first-seen order. The values are
' ordered by 支持带数字的文本数组排序 and mapped to ranks 1..n. A second pass writes each row's rank into a
' helper column, and the sheet sort keys on that column. The range is backed up for undo before
' any change, and a failure calls RestoreExcelState.
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class ToolboxForm35
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits quietly when no workbook is open or no usable value is found, and with a message when
    ''' there is no stored range, no column choice, or the sheet is protected.
    ''' </summary>
    Private Sub SortButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles SZ_Button2.Click
        Dim valueColumn As Integer
        Dim trimSpaces As Boolean
        Dim values As List(Of String)
        Dim itemText As String
        Dim cellValue As Object
        Dim sortedValues() As String
        Dim orderMap As Dictionary(Of String, Integer)
        Dim lastRow As Integer
        Dim rowCount As Integer
        Dim rowIndex As Integer
        Dim upperIndex As Integer
        Dim index As Integer
        Dim targetSheet As Worksheet
        Dim sortOrder As Integer
        Dim helperRange As Range
        Dim sourceBook As Workbook
        Dim firstRow As Integer
        Dim endRow As Integer
        Dim currentRow As Integer
        Dim removeChars As Boolean
        Dim workRange As Range
        Dim sourceSheet As Worksheet = Nothing
        ' Zero means no helper column has been touched yet, so the catch block only acts on the
        ' helper column once one was chosen.
        Dim helperColumn As Integer = 0
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            If _currentRange Is Nothing Then
                MsgBox(GetResourceString(101146), MsgBoxStyle.Information, GetResourceString(3290))
                Exit Sub
            End If
            If SZ_ComboBox1.SelectedIndex < 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(101214), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' Read before the selection may be widened to whole rows, so the chosen column
            ' stays the one picked within the original selection, trimmed to the used area as
            ' the combo box lists it.
            valueColumn = CInt(CallByName(ExcelTools.ExcelHelper.ExcelApp.Intersect(_currentRange, CType(_currentRange.Parent, Worksheet).UsedRange).Columns(SZ_ComboBox1.SelectedIndex + 1), CStr(GetResourceString(101254)), CallType.Get))
            ' Widening to entire rows lets the sort move whole rows rather than just the selected
            ' cells.
            If SZ_CheckBox2.Checked Then
                _currentRange = _currentRange.EntireRow
            End If
            workRange = _currentRange
            sourceSheet = CType(workRange.Parent, Worksheet)
            ' Trimming to the used range keeps the loops below from walking every row of an
            ' entire-row selection.
            workRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(workRange, sourceSheet.UsedRange)
            If sourceSheet.ProtectContents Then
                MsgBox(GetResourceString(101270), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            trimSpaces = SZ_cSW.Checked
            removeChars = SZ_CQB.Checked
            values = New List(Of String)
            itemText = ""
            rowCount = workRange.Rows.Count
            For rowIndex = 1 To rowCount
                ' The sheet column is converted to a position inside workRange: with workRange
                ' starting at column 3 and valueColumn 5, the third cell of each row is read.
                cellValue = CallByName(workRange.Cells(rowIndex, valueColumn - workRange.Column + 1), CStr(GetResourceString(10206)), CallType.Get)
                ' Plain And evaluates both tests; error values and cells whose type name matches
                ' the resource string are skipped.
                If Not ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) And TypeName(cellValue) <> ResourceLoader.StringResources.GetString(21124) Then
                    itemText = CStr(cellValue)
                    If itemText <> "" Then
                        If trimSpaces Then
                            itemText = Trim(itemText)
                        End If
                        If removeChars Then
                            itemText = Replace(itemText, CStr(GetResourceString(10226)), "")
                        End If
                    End If
                    If itemText <> "" Then
                        ' Duplicates are judged after normalization, so with trimming on, " a" and
                        ' "a" give one entry.
                        If Not values.Contains(itemText) Then
                            values.Add(itemText)
                        End If
                    End If
                End If
            Next
            If values.Count = 0 Then
                Exit Sub
            End If
            sortedValues = values.ToArray()
            ' The array is reordered in place; the map below takes its ranks from the resulting
            ' positions.
            ExcelToolboxForm15.支持带数字的文本数组排序(sortedValues, True, False)
            values.Clear()
            orderMap = New Dictionary(Of String, Integer)
            upperIndex = UBound(sortedValues)
            For index = 0 To upperIndex
                ' Ranks are 1-based: a sorted array {"b","a"} maps "b" to 1 and "a" to 2.
                orderMap(sortedValues(index)) = index + 1
            Next
            lastRow = ExcelTools.ExcelHelper.GetLastRow(sourceSheet, 0)
            ' The end row combines the sheet's last row with the row number of the trimmed range's
            ' final row, through a Math member named by a resource string.
            lastRow = CInt(NewLateBinding.LateGet(Nothing, GetType(Math), ResourceLoader.StringResources.GetString(12918), New Object() {lastRow, CallByName(workRange.Rows(GetRangeCount(workRange.Rows)), ResourceLoader.StringResources.GetString(12928), CallType.Get)}, Nothing, Nothing, Nothing))
            firstRow = CInt(CallByName(workRange.Rows(1), CStr(GetResourceString(12928)), CallType.Get))
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' Backing up before any edit lets the undo record made at the end cover the original
            ' contents.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(workRange, 0)
            ' When the selection spans every sheet column, column 1 is used as the helper;
            ' otherwise the first column of the trimmed range is used.
            If GetRangeCount(_currentRange.Columns) = GetRangeCount(sourceSheet.Columns) Then
                helperColumn = 1
                CallByName(sourceSheet.Columns(GetResourceString(50292)), ResourceLoader.StringResources.GetString(44174), CallType.Method)
            Else
                helperColumn = CInt(CallByName(workRange.Cells(1), CStr(GetResourceString(101254)), CallType.Get))
                CallByName(sourceSheet.Columns(helperColumn), CStr(GetResourceString(44174)), CallType.Method)
            End If
            ' After the call on the helper column, the second pass reads one column to the right
            ' of the column picked.
            valueColumn += 1
            targetSheet = sourceSheet
            endRow = lastRow
            ' This pass walks sheet rows rather than workRange cells and repeats the same
            ' normalization, so the texts match the map keys. Rows whose text is not in the map
            ' leave the helper cell unwritten.
            For currentRow = firstRow To endRow
                cellValue = CallByName(targetSheet.Cells(currentRow, valueColumn), ResourceLoader.StringResources.GetString(10206), CallType.Get)
                If Not ExcelToolbox.ToolboxModule.IsErrorValue(cellValue) And TypeName(cellValue) <> ResourceLoader.StringResources.GetString(21124) Then
                    itemText = CStr(cellValue)
                    If itemText <> "" Then
                        If trimSpaces Then
                            itemText = Trim(itemText)
                        End If
                        If removeChars Then
                            itemText = Replace(itemText, ResourceLoader.StringResources.GetString(10226), "")
                        End If
                    End If
                    If itemText <> "" Then
                        If orderMap.Keys.Contains(itemText) Then
                            CallByName(targetSheet.Cells(currentRow, helperColumn), ResourceLoader.StringResources.GetString(38136), CallType.Let, orderMap(itemText))
                        End If
                    End If
                End If
            Next
            sortOrder = 1
            ' The helper range covers the rows of the stored selection, not the trimmed range, in
            ' the helper column.
            helperRange = targetSheet.Range(targetSheet.Cells(CallByName(_currentRange.Rows(1), ResourceLoader.StringResources.GetString(12928), CallType.Get), helperColumn), targetSheet.Cells(CallByName(_currentRange.Rows(_currentRange.Rows.Count), CStr(GetResourceString(12928)), CallType.Get), helperColumn))
            ' The helper column is added to the sort range when it lies outside it, so the ranks
            ' move with their rows.
            If ExcelTools.ExcelHelper.ExcelApp.Intersect(_currentRange, helperRange) Is Nothing Then
                _currentRange = ExcelTools.ExcelHelper.ExcelApp.Union(_currentRange, helperRange)
            End If
            sourceBook = CType(sourceSheet.Parent, Workbook)
            ' The workbook and sheet are activated because Range.Select fails unless its sheet is
            ' active.
            If sourceBook.FullName <> ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName Then
                sourceBook.Activate()
            End If
            sourceSheet.Activate()
            _currentRange.Select()
            ' The values 1 and 2 match Excel's ascending and descending sort orders.
            If SZ_RadioButton2.Checked Then
                sortOrder = 2
            End If
            ' Clearing the old sort fields keeps earlier keys from being combined with the helper
            ' key.
            targetSheet.Sort.SortFields.Clear()
            targetSheet.Sort.SortFields.Add(helperRange, , sortOrder)
            Dim sheetSort As Sort = targetSheet.Sort
            sheetSort.SetRange(_currentRange)
            ' No header row, so the first selected row is sorted like the rest.
            sheetSort.Header = XlYesNoGuess.xlNo
            sheetSort.Apply()
            CallByName(targetSheet.Columns(helperColumn), CStr(GetResourceString(53062)), CallType.Method)
            ' Resetting to zero stops the catch block from repeating the call just made on the
            ' helper column.
            helperColumn = 0
            If sourceBook.FullName <> ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName Then
                sourceBook.Activate()
            End If
            sourceSheet.Activate()
            _currentRange.Select()
            targetSheet = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(101344))
            ' The form closes before the completion message is shown.
            Me.Close()
            MsgBox(GetResourceString(101362), MsgBoxStyle.Information, GetResourceString(3290))
        Catch ex As Exception
            ' On failure the same resource-named call is made on the helper column before the
            ' Excel state is restored.
            If helperColumn > 0 Then
                CallByName(sourceSheet.Columns(helperColumn), ResourceLoader.StringResources.GetString(53062), CallType.Method)
            End If
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub

End Class
