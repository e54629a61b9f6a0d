' Filters the rows of the active Excel worksheet by up to three column conditions, then deletes,
' colour-filters or sorts the matching rows according to the Style passed in. RunWorksheetTask
' reads the settings from the form controls and scans each row from the start row to the last row.
' It groups rows by a composite key built from the chosen key columns, so a single matching row
' selects every row that shares its key. Nothing on the sheet changes until at least one key
' matches. After that, screen updating is switched off, an undo backup is taken, the branch chosen
' by Style runs, the operation is recorded and the form closes.
Imports Microsoft.Office.Interop

Partial Public Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Style is compared against three resource strings, and each one chooses a different action on
    ''' the matched rows. Each validation failure shows a message and returns before the sheet is
    ''' touched, and any exception goes to ReleaseExcel.
    ''' </summary>
    Private Sub RunWorksheetTask(ByVal Style As String)
        Dim cond1Type As Integer
        Dim cond2Type As Integer
        Dim cond3Type As Integer
        Dim ws As Excel.Worksheet
        Dim col1 As Integer
        Dim col2 As Integer
        Dim col3 As Integer
        Dim value1 As String
        Dim value2 As String
        Dim value3 As String
        Dim keyCols As List(Of Integer)
        Dim startRow As Integer
        Dim lastRow As Integer
        Dim trimText As Boolean
        Dim keyRows As Dictionary(Of String, String)
        Dim matchedKeys As Dictionary(Of String, String)
        Dim cellText As String
        Dim rowKey As String
        Dim isMatch As Boolean
        Dim cellValue As Object
        Dim isNum As Boolean
        Dim match1 As Boolean
        Dim match2 As Boolean
        Dim match3 As Boolean
        Dim useCond2 As Boolean
        Dim useCond3 As Boolean
        Dim and2 As Boolean
        Dim and3 As Boolean
        Dim sheet As Excel.Worksheet
        Dim row As Integer
        Dim numValue As Decimal
        Dim firstColRange As Excel.Range
        Dim matchRange As Excel.Range
        Dim sortKey As Excel.Range
        Dim sortOrder As Integer
        Dim targetRow As Integer

        Try
            ' The key-column box and the first value box are both required, and each is checked
            ' before anything else happens.
            If searchBox.Text = "" Then
                MsgBox(GetLocalizedText(43864), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                searchBox.Focus()
                Exit Sub
            End If

            If valueBox1.Text = "" Then
                MsgBox(GetLocalizedText(43910), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                valueBox1.Focus()
                Exit Sub
            End If

            ' ApplyFilter runs only after both required boxes pass, and before the condition-type
            ' combo indices are read.
            ApplyFilter()
            cond1Type = fieldCombo1.SelectedIndex
            cond2Type = fieldCombo2.SelectedIndex
            cond3Type = fieldCombo3.SelectedIndex

            ' When no workbook is open the method returns without showing any message.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            ' If the active sheet is not a Worksheet, this cast throws and control goes to the
            ' Catch block.
            ws = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            If ws.ProtectContents Then
                MsgBox(ResourceLoader.StringResources.GetString(43932), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' The three condition columns are parsed from the column text boxes, and the three
            ' comparison values are taken as typed.
            col1 = ExcelTools.ExcelHelper.ParseColumnIndex(cCOL1.Text)
            col2 = ExcelTools.ExcelHelper.ParseColumnIndex(cCOL2.Text)
            col3 = ExcelTools.ExcelHelper.ParseColumnIndex(cCOL3.Text)
            value1 = valueBox1.Text
            value2 = valueBox2.Text
            value3 = valueBox3.Text

            ' Only parts with a positive Val become key columns. For example, parts "2", "x" and
            ' "4" give keyCols {2, 4}, because Val("x") is 0. If no part survives, every row gets
            ' the empty key, so one match selects all rows.
            Dim keyParts() As String = ToolboxForm.ExpandIntCol(searchBox.Text, 0).Split(","c)
            keyCols = New List(Of Integer)
            For Each keyPart As String In keyParts
                If Val(keyPart) > 0 Then
                    keyCols.Add(CInt(Val(keyPart)))
                End If
            Next

            startRow = CInt(keywordBox.Value)
            trimText = headerCheck.Checked
            lastRow = ExcelTools.ExcelHelper.GetLastRow(ws, 0)

            ' The range must span at least three rows beyond the start row. For example, startRow
            ' 2 with lastRow 5 gives a difference of 3 and proceeds, while lastRow 4 gives 2 and
            ' stops.
            If lastRow - startRow < 3 Then
                MsgBox(ResourceLoader.StringResources.GetString(43984), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' keyRows maps each composite key to the row numbers that carry it, each number
            ' followed by the separator string. matchedKeys works as a set of the keys that had at
            ' least one matching row, and its values are unused.
            keyRows = New Dictionary(Of String, String)
            cellText = ""
            rowKey = ""
            matchedKeys = New Dictionary(Of String, String)
            isMatch = False
            cellValue = Nothing
            isNum = False
            numValue = 0
            match1 = False
            match2 = False
            match3 = False
            useCond2 = cUseTJ2.Checked
            useCond3 = cUseTJ3.Checked
            ' Combo index 0 means AND, and any other index means OR, for conditions 2 and 3.
            and2 = CBool(IIf(comAndOR2.SelectedIndex = 0, True, False))
            and3 = CBool(IIf(comAndOR3.SelectedIndex = 0, True, False))
            sheet = ws

            For row = startRow To lastRow
                rowKey = ""
                ' The key is the resource-named property of each key column, each followed by the
                ' separator, in keyCols order. Rows with identical values in all key columns
                ' therefore share one key.
                For Each keyCol As Integer In keyCols
                    rowKey = rowKey & CStr(CallByName(sheet.Cells(row, keyCol), ResourceLoader.StringResources.GetString(10206), CallType.Get)) & CStr(GetLocalizedText(12516))
                Next

                ' The current row number is appended to an existing key's list, or a new list is
                ' started, so each group records all of its rows in ascending order.
                If keyRows.ContainsKey(rowKey) Then
                    keyRows(rowKey) = keyRows(rowKey) & CStr(row) & CStr(GetLocalizedText(12516))
                Else
                    keyRows(rowKey) = CStr(row) & ResourceLoader.StringResources.GetString(12516)
                End If

                '条件 1
                match1 = False
                ' cellValue is read late-bound through a resource-named property, so it stays an
                ' Object. The numeric branches below compare it against a Decimal.
                cellValue = CallByName(sheet.Cells(row, col1), CStr(GetLocalizedText(10206)), CallType.Get)
                ' Numeric comparison is used only when both the cell and the condition value (with
                ' separator strings removed) are numeric. Otherwise isNum falls back to False and
                ' text comparison is used.
                isNum = IsNumeric(cellValue)
                numValue = 0
                If isNum Then
                    If IsNumeric(Replace(value1, CStr(GetLocalizedText(12516)), "")) Then
                        numValue = Val(Replace(value1, CStr(GetLocalizedText(12516)), ""))
                    Else
                        isNum = False
                    End If
                End If
                cellText = CStr(cellValue)
                ' An empty cell never satisfies condition 1, not even for type 8 or type 9.
                ' Conditions 2 and 3 differ here because they test equality before this check.
                If cellText <> "" Then
                    ' When the check box is set, both the cell text and the condition value are
                    ' trimmed. value1 is reassigned, but trimming again on later rows changes
                    ' nothing.
                    If trimText Then
                        cellText = cellText.Trim
                        value1 = value1.Trim
                    End If
                    ' The combo index sets the test: 0 contains, 1 equals, 2 starts with, 3 ends
                    ' with, 4 to 7 greater, greater-or-equal, less, less-or-equal, 8 not equal, 9
                    ' does not contain. For example, cell 12 with value "10" and type 4 compares
                    ' 12 > 10 numerically and matches.
                    Select Case cond1Type
                        Case 0
                            If cellText.Contains(value1) Then match1 = True
                        Case 1
                            If isNum Then
                                If cellValue = numValue Then match1 = True
                            Else
                                If cellText = value1 Then match1 = True
                            End If
                        Case 2
                            If cellText.StartsWith(value1) Then match1 = True
                        Case 3
                            If cellText.EndsWith(value1) Then match1 = True
                        Case 4
                            If isNum Then
                                If cellValue > numValue Then match1 = True
                            Else
                                ' In text mode the comparison uses the string operators, so a cell
                                ' "abc" against value "5" under type 4 is compared as text rather
                                ' than numerically.
                                If cellText > value1 Then match1 = True
                            End If
                        Case 5
                            If isNum Then
                                If cellValue >= numValue Then match1 = True
                            Else
                                If cellText >= value1 Then match1 = True
                            End If
                        Case 6
                            If isNum Then
                                If cellValue < numValue Then match1 = True
                            Else
                                If cellText < value1 Then match1 = True
                            End If
                        Case 7
                            If isNum Then
                                If cellValue <= numValue Then match1 = True
                            Else
                                If cellText <= value1 Then match1 = True
                            End If
                        Case 8
                            If isNum Then
                                If cellValue <> numValue Then match1 = True
                            Else
                                If cellText <> value1 Then match1 = True
                            End If
                        Case 9
                            If Not cellText.Contains(value1) Then match1 = True
                    End Select
                End If

                '条件 2
                If useCond2 Then
                    match2 = False
                    ' Condition 2 repeats the condition-1 logic against col2 and value2, but runs
                    ' only when its check box is ticked.
                    cellValue = CallByName(sheet.Cells(row, col2), ResourceLoader.StringResources.GetString(10206), CallType.Get)
                    isNum = IsNumeric(cellValue)
                    numValue = 0
                    If isNum Then
                        If IsNumeric(Replace(value2, ResourceLoader.StringResources.GetString(12516), "")) Then
                            numValue = Val(Replace(value2, ResourceLoader.StringResources.GetString(12516), ""))
                        Else
                            isNum = False
                        End If
                    End If
                    cellText = CStr(cellValue)
                    If trimText Then
                        ' The Nothing guards stop Trim from being called on a null string.
                        If cellText IsNot Nothing Then cellText = cellText.Trim
                        If value2 IsNot Nothing Then value2 = value2.Trim
                    End If
                    ' Equality is tested before the empty-cell check, so an empty cell can equal
                    ' an empty value2 here. Condition 1 can never produce that result.
                    If cond2Type = 1 Then
                        If isNum Then
                            If cellValue = numValue Then match2 = True
                        Else
                            If cellText = value2 Then match2 = True
                        End If
                    End If
                    If cellText <> "" Then
                        Select Case cond2Type
                            Case 0
                                If cellText.Contains(value2) Then match2 = True
                            Case 2
                                If cellText.StartsWith(value2) Then match2 = True
                            Case 3
                                If cellText.EndsWith(value2) Then match2 = True
                            Case 4
                                If isNum Then
                                    If cellValue > numValue Then match2 = True
                                Else
                                    If cellText > value2 Then match2 = True
                                End If
                            Case 5
                                If isNum Then
                                    If cellValue >= numValue Then match2 = True
                                Else
                                    If cellText >= value2 Then match2 = True
                                End If
                            Case 6
                                If isNum Then
                                    If cellValue < numValue Then match2 = True
                                Else
                                    If cellText < value2 Then match2 = True
                                End If
                            Case 7
                                If isNum Then
                                    If cellValue <= numValue Then match2 = True
                                Else
                                    If cellText <= value2 Then match2 = True
                                End If
                            Case 8
                                If isNum Then
                                    If cellValue <> numValue Then match2 = True
                                Else
                                    If cellText <> value2 Then match2 = True
                                End If
                            Case 9
                                If Not cellText.Contains(value2) Then match2 = True
                        End Select
                    End If
                Else
                    ' A disabled condition is set True, but the combination step below skips it
                    ' anyway.
                    match2 = True
                End If

                '条件 3
                If useCond3 Then
                    match3 = False
                    ' Condition 3 mirrors condition 2, using col3, value3 and cond3Type.
                    cellValue = CallByName(sheet.Cells(row, col3), ResourceLoader.StringResources.GetString(10206), CallType.Get)
                    isNum = IsNumeric(cellValue)
                    numValue = 0
                    If isNum Then
                        If IsNumeric(Replace(value3, ResourceLoader.StringResources.GetString(12516), "")) Then
                            numValue = Val(Replace(value3, ResourceLoader.StringResources.GetString(12516), ""))
                        Else
                            isNum = False
                        End If
                    End If
                    cellText = CStr(cellValue)
                    If trimText Then
                        If cellText IsNot Nothing Then cellText = cellText.Trim
                        If value3 IsNot Nothing Then value3 = value3.Trim
                    End If
                    If cond3Type = 1 Then
                        If isNum Then
                            If cellValue = numValue Then match3 = True
                        Else
                            If cellText = value3 Then match3 = True
                        End If
                    End If
                    If cellText <> "" Then
                        Select Case cond3Type
                            Case 0
                                If cellText.Contains(value3) Then match3 = True
                            Case 2
                                If cellText.StartsWith(value3) Then match3 = True
                            Case 3
                                If cellText.EndsWith(value3) Then match3 = True
                            Case 4
                                If isNum Then
                                    If cellValue > numValue Then match3 = True
                                Else
                                    If cellText > value3 Then match3 = True
                                End If
                            Case 5
                                If isNum Then
                                    If cellValue >= numValue Then match3 = True
                                Else
                                    If cellText >= value3 Then match3 = True
                                End If
                            Case 6
                                If isNum Then
                                    If cellValue < numValue Then match3 = True
                                Else
                                    If cellText < value3 Then match3 = True
                                End If
                            Case 7
                                If isNum Then
                                    If cellValue <= numValue Then match3 = True
                                Else
                                    If cellText <= value3 Then match3 = True
                                End If
                            Case 8
                                If isNum Then
                                    If cellValue <> numValue Then match3 = True
                                Else
                                    If cellText <> value3 Then match3 = True
                                End If
                            Case 9
                                If Not cellText.Contains(value3) Then match3 = True
                        End Select
                    End If
                Else
                    match3 = True
                End If

                ' Conditions combine strictly left to right, with no precedence. For example,
                ' match1 False, OR match2 True, AND match3 False gives (False Or True) And False,
                ' which is False.
                isMatch = match1
                If useCond2 Then
                    If and2 Then
                        isMatch = isMatch And match2
                    Else
                        isMatch = isMatch Or match2
                    End If
                End If
                If useCond3 Then
                    If and3 Then
                        isMatch = isMatch And match3
                    Else
                        isMatch = isMatch Or match3
                    End If
                End If

                ' A match marks the row's whole key group, not just the row. For example, if rows
                ' 5 and 9 share a key and only row 9 matches, both rows are acted on later.
                If isMatch Then
                    matchedKeys(rowKey) = ""
                End If
            Next

            ' With no matches the method returns before changing the sheet. The extra message text
            ' is appended only when the first condition column is column 1.
            If matchedKeys.Count = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(44026) & IIf(col1 = 1, GetLocalizedText(44052), ""), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            ' Screen updating is switched off for the bulk changes and switched back on after the
            ' chosen branch finishes.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ' Any existing AutoFilter on the sheet is removed before the chosen action runs.
            ws.AutoFilterMode = False
            ' The undo backup is taken before any branch modifies the sheet, and RecordOperation
            ' at the end completes that undo entry.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(ws.Cells(1), Excel.Range), 0)

            ' In this branch, the column-1 cells of every matched row are gathered into one union
            ' range. Gathering them first means the row numbers stay valid until a single delete
            ' is made.
            If Style = ResourceLoader.StringResources.GetString(42740) Then
                firstColRange = sheet.Range(sheet.Cells(startRow, 1), sheet.Cells(lastRow, 1))
                matchRange = Nothing
                For Each cellText In matchedKeys.Keys
                    If keyRows.ContainsKey(cellText) Then
                        rowKey = keyRows(cellText)
                        For Each rowText As String In rowKey.Split(","c)
                            ' The split row lists can include an empty trailing entry, and this
                            ' Val check skips it.
                            If Val(rowText) > 0 Then
                                If matchRange Is Nothing Then
                                    matchRange = sheet.Cells(Val(rowText), 1)
                                Else
                                    matchRange = ExcelTools.ExcelHelper.ExcelApp.Union(matchRange, sheet.Cells(Val(rowText), 1))
                                End If
                            End If
                        Next
                    End If
                Next
                If matchRange IsNot Nothing Then
                    ' GetAreaColumnRange receives both the full column-1 span and the union before
                    ' the rows are deleted.
                    matchRange = ExcelTools.ExcelHelper.GetAreaColumnRange(firstColRange, matchRange)
                End If
                If matchRange IsNot Nothing Then
                    If Style = CStr(GetLocalizedText(42740)) Then
                        ' The whole set of rows is deleted in one call, so no deletion can shift
                        ' the rows that have not yet been deleted.
                        matchRange.EntireRow.Delete()
                    End If
                End If
            End If

            ' The colour branch clears the fill on the first condition column, marks the matched
            ' rows, and then AutoFilters that column by cell colour.
            If Style = ResourceLoader.StringResources.GetString(41940) Then
                sheet.Range(sheet.Cells(startRow, col1), sheet.Cells(lastRow, col1)).Interior.ColorIndex = Excel.Constants.xlNone
                ' Workbook palette entry 13 is set to RGB(222, 250, 254). The marking below writes
                ' 13 and the AutoFilter selects that same RGB, so the palette entry and the filter
                ' colour must stay in step.
                ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Colors(13) = RGB(222, 250, 254)
                targetRow = 0
                For Each cellText In matchedKeys.Keys
                    If keyRows.ContainsKey(cellText) Then
                        rowKey = keyRows(cellText)
                        For Each rowText As String In rowKey.Split(","c)
                            targetRow = CInt(Val(rowText))
                            If targetRow > 0 Then
                                ' The value 13 is assigned through a nested pair of resource-named
                                ' properties on the cell in col1 of each matched row.
                                CallByName(CallByName(sheet.Cells(targetRow, col1), CStr(GetLocalizedText(44130)), CallType.Get), ResourceLoader.StringResources.GetString(44150), CallType.Let, 13)
                            End If
                        Next
                    End If
                Next
                ' The filter range starts at A1, so the field number col1 equals the sheet column
                ' number. Its width is the UsedRange column count plus a resource-named property
                ' of the UsedRange's first column, minus one.
                sheet.Range(sheet.Cells(1, 1), sheet.Cells(lastRow, ws.UsedRange.Columns.Count + CallByName(ws.UsedRange.Columns(1), ResourceLoader.StringResources.GetString(13948), CallType.Get) - 1)).AutoFilter(col1, RGB(222, 250, 254), Excel.XlAutoFilterOperator.xlFilterCellColor)
            End If

            ' The sort branch writes 1 into column 1 of each matched row and then sorts the rows
            ' from startRow to lastRow by column 1. A resource-named method is called on column 1
            ' before the marking and another after the sort.
            If Style = CStr(GetLocalizedText(41964)) Then
                CallByName(sheet.Columns(1), ResourceLoader.StringResources.GetString(44174), CallType.Method)
                For Each cellText In matchedKeys.Keys
                    If keyRows.ContainsKey(cellText) Then
                        rowKey = keyRows(cellText)
                        For Each rowText As String In rowKey.Split(","c)
                            If Val(rowText) > 0 Then
                                CallByName(sheet.Cells(Val(rowText), 1), CStr(GetLocalizedText(10206)), CallType.Let, 1)
                            End If
                        Next
                    End If
                Next
                ' A sort order of 1 is passed to SortFields.Add, and the range is given with
                ' Header set to xlNo, so startRow takes part in the sort.
                sortOrder = 1
                sortKey = sheet.Range(sheet.Cells(startRow, 1), sheet.Cells(lastRow, 1))
                ' AutoFilterMode is cleared again just before the sort.
                ws.AutoFilterMode = False
                sheet.Sort.SortFields.Clear()
                sheet.Sort.SortFields.Add(sortKey, , sortOrder)
                With sheet.Sort
                    ' The row range string is built as startRow, a resource separator, then
                    ' lastRow.
                    .SetRange(ws.Rows(startRow & CStr(GetLocalizedText(12522)) & lastRow))
                    .Header = Excel.XlYesNoGuess.xlNo
                    .Apply()
                End With
                CallByName(sheet.Columns(1), ResourceLoader.StringResources.GetString(44190), CallType.Method)
            End If

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' RecordOperation closes the undo entry that BackupRange opened earlier.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(44206))
            ' The form closes before the completion message, which includes the Style text, is
            ' shown.
            Me.Close()
            MsgBox(ResourceLoader.StringResources.GetString(44224) & Style & CStr(GetLocalizedText(44248)), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
            sheet = Nothing
        Catch ex As Exception
            ' Any failure, including a failed cast or a COM error, ends here and ReleaseExcel is
            ' called.
            ReleaseExcel()
        End Try
    End Sub

End Class
