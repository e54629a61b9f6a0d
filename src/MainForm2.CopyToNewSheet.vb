' Splits a single-area selection into vertical strips of a fixed column width and stacks them top
' to bottom on a newly added worksheet, optionally with header rows on top. The copy handler
' validates the selection and the spinner settings, then runs the copy loop on the new sheet with
' screen updating off. The shared _selectedRange and RangeTextBox carry the selection in from the
' form. When _initialized is true, the spinner and checkbox handlers return without changing
' anything; otherwise they keep FirstSpin no greater than SecondSpin and enable GroupTwo only
' while ReplaceCheck is ticked.
Imports Microsoft.Office.Interop.Excel

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub CopySelectedRangeToNewSheet(sender As Object, e As EventArgs)
        Dim sourceSheet As Worksheet
        Dim targetRange As Range
        Dim colCount As Integer, rowCount As Integer, colsPerBlock As Integer, firstRow As Integer, lastRow As Integer, firstCol As Integer
        Dim sourceRange As Range
        Dim targetSheet As Worksheet
        Dim headerRows As Integer, lastCol As Integer, blockIndex As Integer
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            If _selectedRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(419540), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' Only one contiguous block is accepted, because the strip arithmetic assumes a single
            ' rectangle.
            If _selectedRange.Areas.Count > 1 Then
                MsgBox(ResourceLoader.StringResources.GetString(419568), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            sourceSheet = _selectedRange.Parent
            ' A selection lying wholly outside the used range has no intersection, so the stored
            ' selection and its text box are cleared.
            targetRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(_selectedRange, sourceSheet.UsedRange)
            If targetRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(419602), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                _selectedRange = Nothing
                RangeTextBox.Text = ""
                Exit Sub
            End If
            ' A row count equal to the sheet's row count means whole columns were selected, which
            ' is refused.
            If _selectedRange.Rows.Count = sourceSheet.Rows.Count Then
                MsgBox(ResourceLoader.StringResources.GetString(140124), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            If _selectedRange.Columns.Count = sourceSheet.Columns.Count Then
                MsgBox(ResourceLoader.StringResources.GetString(140100), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            colCount = _selectedRange.Columns.Count
            rowCount = _selectedRange.Rows.Count
            colsPerBlock = CInt(RowLimitUpDown.Value)
            ' At least colsPerBlock + 1 columns are needed, so that there are at least two strips;
            ' 4 columns with a width of 4 is refused.
            If colCount <= colsPerBlock Then
                MsgBox(String.Format(ResourceLoader.StringResources.GetString(419636), colCount, colsPerBlock), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' The new sheet becomes active, so the gridline setting is read from the previously
            ' active window first and then reapplied to the new one.
            Dim showGridlines As Boolean = ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines
            Dim addedSheet As Worksheet = CType(sourceSheet.Parent, Workbook).Worksheets.Add()
            addedSheet.Activate()
            ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = showGridlines
            ' The start row and column are read through a late-bound property lookup on the first
            ' cell, with the property name taken from resource strings.
            firstRow = CInt(CallByName(_selectedRange.Cells(1), ResourceLoader.StringResources.GetString(12928), CallType.Get))
            lastRow = firstRow + _selectedRange.Rows.Count - 1
            firstCol = CInt(CallByName(_selectedRange.Cells(1), ResourceLoader.StringResources.GetString(13948), CallType.Get))
            sourceRange = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            targetSheet = addedSheet
            headerRows = 0
            ' The header rows come from rows FirstSpin through SecondSpin, spanning one strip's
            ' width from the selection's first column. They are written once at the top, and every
            ' strip is pushed down by headerRows.
            If ReplaceCheck.Checked Then
                headerRows = CInt(SecondSpin.Value - FirstSpin.Value + 1)
                sourceRange = sourceSheet.Range(sourceSheet.Cells(FirstSpin.Value, firstCol), sourceSheet.Cells(SecondSpin.Value, firstCol + colsPerBlock - 1))
                targetRange = targetSheet.Range(targetSheet.Cells(1, 1), targetSheet.Cells(headerRows, colsPerBlock))
                sourceRange.Copy(targetRange)
                ' Copy brings over formats and formulas, and assigning Value then replaces the
                ' formulas with the source's current values.
                targetRange.Value = sourceRange.Value
            End If
            lastCol = 0
            blockIndex = 0
            ' For example, with firstCol 3, 10 columns, a width of 4 and 5 rows, col takes 3, 7
            ' and 11. The last strip is clamped to columns 11–12, and the strips land in rows 1–5,
            ' 6–10 and 11–15.
            For col As Integer = firstCol To firstCol + colCount - 1 Step colsPerBlock
                lastCol = col + colsPerBlock - 1
                If lastCol > firstCol + colCount - 1 Then lastCol = firstCol + colCount - 1
                '填充开始------
                sourceRange = sourceSheet.Range(sourceSheet.Cells(firstRow, col), sourceSheet.Cells(lastRow, lastCol))
                targetRange = targetSheet.Range(targetSheet.Cells(headerRows + blockIndex * rowCount + 1, 1), targetSheet.Cells(headerRows + (blockIndex + 1) * rowCount, lastCol - col + 1))
                sourceRange.Copy(targetRange)
                targetRange.Value = sourceRange.Value
                '---------填充结束
                blockIndex += 1
            Next
            targetSheet = Nothing
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ' Clearing the copy mode removes the marquee that the Copy calls left around the
            ' source range.
            ExcelTools.ExcelHelper.ExcelApp.CutCopyMode = False
            Me.Close()
            MsgBox(ResourceLoader.StringResources.GetString(419708), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub DoNothing(sender As Object, e As EventArgs)
    End Sub

    Private Sub UpdateGroupStatus(sender As Object, e As EventArgs) Handles ReplaceCheck.CheckedChanged
        If _initialized Then Exit Sub
        GroupTwo.Enabled = ReplaceCheck.Checked
    End Sub

    Private Sub RefreshDisplayIfChanged(sender As Object, e As EventArgs) Handles FirstSpin.ValueChanged
        If Not _initialized AndAlso FirstSpin.Value > SecondSpin.Value Then
            SecondSpin.Value = FirstSpin.Value
        End If
    End Sub

    Private Sub CheckRangeBounds(sender As Object, e As EventArgs) Handles SecondSpin.ValueChanged
        If _initialized Then Exit Sub
        If SecondSpin.Value < FirstSpin.Value Then
            FirstSpin.Value = SecondSpin.Value
        End If
    End Sub
End Class
