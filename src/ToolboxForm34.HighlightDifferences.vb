' Compares two Excel ranges held by the form, the selected range and the target range, as labelled
' tables, and colours their cells to show where they agree or differ. Two numeric controls set how
' many header rows and header columns each table has. Header texts become keys, so each data row
' and data column is found by its labels, not by its position, in both tables. After every header
' is checked for blanks and duplicates, the values are read in bulk and the data areas are cleared
' of fill. Then one of two colouring passes runs, depending on which button raised the click.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both buttons share this handler, and the pass run later depends on a property of sender read
    ''' by name.
    ''' </summary>
    Private Sub HighlightDifferences(sender As Object, e As EventArgs) Handles XtxButton.Click, BtxButton.Click
        Dim cellText As String, key As String
        Dim headerRows As Integer, headerCols As Integer
        Dim sourceColumns As Dictionary(Of String, Integer), sourceRows As Dictionary(Of String, Integer)
        Dim targetColumns As Dictionary(Of String, Integer), targetRows As Dictionary(Of String, Integer)
        Dim sourceValues(,) As Object, targetValues(,) As Object
        Dim sourceSheet As Excel.Worksheet, targetSheet As Excel.Worksheet
        Dim i As Integer, j As Integer
        Try
            ' Both ranges must be chosen before anything is read, and each missing one ends the
            ' run with its own message.
            If _selectedRange Is Nothing Then
                MsgBox(GetResourceText(492330), MsgBoxStyle.Information, GetResourceText(3290))
                Exit Sub
            End If
            If _targetRange Is Nothing Then
                MsgBox(GetResourceText(492358), MsgBoxStyle.Information, GetResourceText(3290))
                Exit Sub
            End If
            cellText = ""
            key = ""
            ' These two counts fix the header block of both ranges, so the two tables must share
            ' the same header layout.
            headerRows = CInt(Numeric1.Value)
            headerCols = CInt(Numeric2.Value)
            ' Each map takes a header key to its 1-based row or column index inside its own range,
            ' and that index later also indexes the value arrays.
            sourceColumns = New Dictionary(Of String, Integer)
            sourceRows = New Dictionary(Of String, Integer)
            targetColumns = New Dictionary(Of String, Integer)
            targetRows = New Dictionary(Of String, Integer)

            ' A range needs at least one data row and one data column beyond the headers; with 1
            ' header row and 2 header columns, a 1-by-3 range is rejected because 1 < 2.
            If _selectedRange.Rows.Count < headerRows + 1 Or _selectedRange.Columns.Count < headerCols + 1 Then
                MsgBox(GetResourceText(492386), MsgBoxStyle.Information, GetResourceText(3290))
                Me.Activate()
                Exit Sub
            End If

            ' A row's key joins its header-column texts, each preceded by its length and a
            ' colon, e.g. "A" and "1" give "1:A1:1". A blank header cell or a repeated key
            ' stops the run, because a row could not be matched to a single row in the other
            ' table.
            For i = headerRows + 1 To _selectedRange.Rows.Count
                key = ""
                For j = 1 To headerCols
                    ' An empty cell converts to a value that compares equal to an empty string, so
                    ' it triggers the blank-header message below.
                    cellText = CStr(CType(_selectedRange.Cells(i, j), Excel.Range).Value)
                    If cellText = "" Then
                        MsgBox(GetResourceText(492454), MsgBoxStyle.Information, GetResourceText(3290))
                        Me.Activate()
                        Exit Sub
                    End If
                    key = key & CStr(cellText.Length) & ":" & cellText
                    ' The key is complete only after the last header column is appended, so only
                    ' then is it checked for duplicates and stored.
                    If j = headerCols Then
                        If sourceRows.Keys.Contains(key) Then
                            MsgBox(GetResourceText(492508), MsgBoxStyle.Information, GetResourceText(3290))
                            Me.Activate()
                            Exit Sub
                        End If
                        sourceRows(key) = i
                    End If
                Next
            Next

            ' Column keys are built the same way down the header rows; the length prefix keeps
            ' stacked headers "AB","C" (key "2:AB1:C") apart from "A","BC" (key "1:A2:BC").
            For j = headerCols + 1 To _selectedRange.Columns.Count
                key = ""
                For i = 1 To headerRows
                    cellText = CStr(CType(_selectedRange.Cells(i, j), Excel.Range).Value)
                    If cellText = "" Then
                        MsgBox(GetResourceText(492564), MsgBoxStyle.Information, GetResourceText(3290))
                        Me.Activate()
                        Exit Sub
                    End If
                    key = key & CStr(cellText.Length) & ":" & cellText
                    If i = headerRows Then
                        If sourceColumns.Keys.Contains(key) Then
                            MsgBox(GetResourceText(492618), MsgBoxStyle.Information, GetResourceText(3290))
                            Me.Activate()
                            Exit Sub
                        End If
                        sourceColumns(key) = j
                    End If
                Next
            Next

            ' The target is checked against the same header counts only after the source headers
            ' are fully indexed, so source errors are reported first.
            If _targetRange.Rows.Count < headerRows + 1 Or _targetRange.Columns.Count < headerCols + 1 Then
                MsgBox(GetResourceText(492674), MsgBoxStyle.Information, GetResourceText(3290))
                Me.Activate()
                Exit Sub
            End If

            For i = headerRows + 1 To _targetRange.Rows.Count
                key = ""
                For j = 1 To headerCols
                    cellText = CStr(CType(_targetRange.Cells(i, j), Excel.Range).Value)
                    If cellText = "" Then
                        MsgBox(GetResourceText(492742), MsgBoxStyle.Information, GetResourceText(3290))
                        Me.Activate()
                        Exit Sub
                    End If
                    key = key & CStr(cellText.Length) & ":" & cellText
                    If j = headerCols Then
                        If targetRows.Keys.Contains(key) Then
                            MsgBox(GetResourceText(492796), MsgBoxStyle.Information, GetResourceText(3290))
                            Me.Activate()
                            Exit Sub
                        End If
                        targetRows(key) = i
                    End If
                Next
            Next

            For j = headerCols + 1 To _targetRange.Columns.Count
                key = ""
                For i = 1 To headerRows
                    cellText = CStr(CType(_targetRange.Cells(i, j), Excel.Range).Value)
                    If cellText = "" Then
                        MsgBox(GetResourceText(492852), MsgBoxStyle.Information, GetResourceText(3290))
                        Me.Activate()
                        Exit Sub
                    End If
                    key = key & CStr(cellText.Length) & ":" & cellText
                    If i = headerRows Then
                        If targetColumns.Keys.Contains(key) Then
                            MsgBox(GetResourceText(492906), MsgBoxStyle.Information, GetResourceText(3290))
                            Me.Activate()
                            Exit Sub
                        End If
                        targetColumns(key) = j
                    End If
                Next
            Next

            ' Each range is read in one call; for a multi-cell range Excel returns a 1-based array
            ' whose indices match Cells(i, j), so the stored row and column numbers index it
            ' directly.
            sourceValues = CType(_selectedRange.Value, Object(,))
            targetValues = CType(_targetRange.Value, Object(,))
            sourceSheet = CType(_selectedRange.Parent, Excel.Worksheet)
            targetSheet = CType(_targetRange.Parent, Excel.Worksheet)
            ' Fill is cleared from the data area only, leaving header cells as they are, so
            ' colours from an earlier run don't mix with this one.
            sourceSheet.Range(_selectedRange.Cells(headerRows + 1, headerCols + 1), _selectedRange.Cells(_selectedRange.Rows.Count, _selectedRange.Columns.Count)).Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone
            targetSheet.Range(_targetRange.Cells(headerRows + 1, headerCols + 1), _targetRange.Cells(_targetRange.Rows.Count, _targetRange.Columns.Count)).Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            ' The pass is chosen by comparing a property of the clicked button, read by name from
            ' resource text, with two resource strings; a value matching neither leaves only the
            ' cleared fill.
            If CallByName(sender, GetResourceText(11956), CallType.Get) = GetResourceText(490362) Then
                For Each colKey As String In sourceColumns.Keys
                    If targetColumns.Keys.Contains(colKey) Then
                        For Each rowKey As String In sourceRows.Keys
                            If targetRows.Keys.Contains(rowKey) Then
                                ' Cells are matched by key, not by position: a row key at source
                                ' row 5 and target row 3, with a column key at source column 2 and
                                ' target column 4, compares sourceValues(5, 2) with
                                ' targetValues(3, 4). The values compare as text, so the number 1
                                ' and the text "1" count as equal.
                                If CStr(sourceValues(sourceRows(rowKey), sourceColumns(colKey))) = CStr(targetValues(targetRows(rowKey), targetColumns(colKey))) Then
                                    ' An equal pair gets ExtraLabel's back colour in both ranges,
                                    ' set late-bound through a sub-object and property named by
                                    ' resource text. Rows or columns found in only one table stay
                                    ' uncoloured in this pass.
                                    CallByName(CallByName(_selectedRange.Cells(sourceRows(rowKey), sourceColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(ExtraLabel.BackColor))
                                    CallByName(CallByName(_targetRange.Cells(targetRows(rowKey), targetColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(ExtraLabel.BackColor))
                                End If
                            End If
                        Next
                    End If
                Next
            End If

            If CallByName(sender, GetResourceText(11956), CallType.Get) = GetResourceText(490346) Then
                For Each colKey As String In sourceColumns.Keys
                    ' A source column with no matching target column is coloured over all its data
                    ' rows with HighlightTysLabel's colour.
                    If Not targetColumns.Keys.Contains(colKey) Then
                        sourceSheet.Range(_selectedRange.Cells(headerRows + 1, sourceColumns(colKey)), _selectedRange.Cells(_selectedRange.Rows.Count, sourceColumns(colKey))).Interior.Color = ColorTranslator.ToOle(HighlightTysLabel.BackColor)
                    Else
                        For Each rowKey As String In sourceRows.Keys
                            If targetRows.Keys.Contains(rowKey) Then
                                ' For a differing pair, the source cell takes ExtraLabel's colour
                                ' and the target cell takes HighlightTysLabel's.
                                If CStr(sourceValues(sourceRows(rowKey), sourceColumns(colKey))) <> CStr(targetValues(targetRows(rowKey), targetColumns(colKey))) Then
                                    CallByName(CallByName(_selectedRange.Cells(sourceRows(rowKey), sourceColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(ExtraLabel.BackColor))
                                    CallByName(CallByName(_targetRange.Cells(targetRows(rowKey), targetColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(HighlightTysLabel.BackColor))
                                End If
                            Else
                                ' A source row with no target match gets HighlightTysLabel's
                                ' colour in this column.
                                CallByName(CallByName(_selectedRange.Cells(sourceRows(rowKey), sourceColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(HighlightTysLabel.BackColor))
                            End If
                        Next
                    End If
                Next
                ' The target is walked separately only to mark what it alone has, since pairs
                ' present in both were already handled in the source loop.
                For Each colKey As String In targetColumns.Keys
                    If Not sourceColumns.Keys.Contains(colKey) Then
                        ' Target-only columns, and target-only rows below, take ExtraLabel's
                        ' colour.
                        targetSheet.Range(_targetRange.Cells(headerRows + 1, targetColumns(colKey)), _targetRange.Cells(_targetRange.Rows.Count, targetColumns(colKey))).Interior.Color = ColorTranslator.ToOle(ExtraLabel.BackColor)
                    Else
                        For Each rowKey As String In targetRows.Keys
                            If Not sourceRows.Keys.Contains(rowKey) Then
                                CallByName(CallByName(_targetRange.Cells(targetRows(rowKey), targetColumns(colKey)), GetResourceText(44130), CallType.Get), GetResourceText(163550), CallType.Let, ColorTranslator.ToOle(ExtraLabel.BackColor))
                            End If
                        Next
                    End If
                Next
            End If

            ' This line is skipped if anything above throws, and the Catch calls RestoreExcelState
            ' instead.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ' Any exception ends the run without a message.
            ExcelTools.ExcelHelper.RestoreExcelState()
        End Try
    End Sub
End Class
