Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reshapes a table block. After the first fixedCols columns, the remaining columns are cut
    ''' into groups of groupCols and stacked one under another, each output row repeating the fixed
    ''' columns of its source row. Nothing is written until the source, every size check and the
    ''' destination are settled.
    ''' </summary>
    Private Sub OnExportSelectionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltOkButton.Click
        Dim rng, target As Excel.Range
        Dim sheet As Excel.Worksheet
        Dim picked As Object
        Dim fixedCols, titleRows As Integer
        Dim data As Object
        Dim rowCount, colCount, groupCols, groupCount As Integer
        Dim result As Object(,)
        Dim cell As Object
        Dim skipNull, skipZero, blankRow, emptyCell As Boolean
        Dim outRow, col, destRow, destCol, row, colStart As Integer
        Dim destSheet As Excel.Worksheet
        Dim addr As String
        Try
            Dim z As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            rng = Nothing
            target = Nothing
            sheet = z.ActiveSheet
            fixedCols = CInt(AltColumnsUpDown.Value)
            titleRows = CInt(GetZhBthsControl(Me).Value)
            ' Only a selection whose type name matches table entry 3388 is used. Its first area is
            ' cut to the used range, so a whole-column selection shrinks to the filled rows, and a
            ' selection outside the used range leaves rng as Nothing.
            If TypeName(z.Selection) = ResourceStrings.StringTable.GetString(3388) Then
                rng = z.Selection
                rng = rng.Areas(1)
                rng = z.Intersect(sheet.UsedRange, rng)
            End If
            ' No source, or a single cell, falls back to a range prompt prefilled with the current
            ' address; cancelling or a non-range answer ends without change.
            If rng Is Nothing Or (rng IsNot Nothing AndAlso (rng.Rows.Count < 2 And rng.Columns.Count < 2)) Then
                addr = ""
                If rng IsNot Nothing Then addr = rng.Address(False, False, Excel.XlReferenceStyle.xlA1)
                picked = z.InputBox(ResourceStrings.StringTable.GetString(172392), GetSupportValue(172424), addr, , , , , 8)
                If TypeName(picked) <> ResourceStrings.StringTable.GetString(3388) Then Exit Sub
                rng = CallByName(picked, ResourceStrings.StringTable.GetString(110224), CallType.Get, 1)
                ' The sheet comes from the picked range, so a block on another sheet works and its
                ' titles are later copied from that sheet.
                sheet = rng.Parent
                rng = z.Intersect(sheet.UsedRange, rng)
                If rng Is Nothing Then
                    MsgBox(ResourceStrings.StringTable.GetString(172458), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
            End If
            data = rng.Value
            rowCount = rng.Rows.Count
            colCount = GetRangeCount(rng.Columns)
            ' A block that passed the single-cell test can still be only one row or one column,
            ' which is rejected here.
            If rowCount < 2 Or colCount < 2 Then
                MsgBox(GetSupportValue(172484), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If
            If fixedCols >= colCount Then
                MsgBox(ResourceStrings.StringTable.GetString(172510), MsgBoxStyle.Information, GetSupportValue(3290))
                Exit Sub
            End If
            If titleRows >= rowCount Then
                MsgBox(GetSupportValue(172528), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If
            groupCols = CInt(CountInput.Value)
            ' Together these checks leave at least one data row and at least two groups: with
            ' colCount 10 and fixedCols 2, groupCols can be at most 7.
            If groupCols >= colCount - fixedCols Then
                MsgBox(ResourceStrings.StringTable.GetString(175500), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If
            ' The destination is asked for only after every check, so cancelling here still leaves
            ' the sheets untouched.
            picked = z.InputBox(ResourceStrings.StringTable.GetString(172552), "", , , , , , 8)
            If TypeName(picked) <> ResourceStrings.StringTable.GetString(3388) Then Exit Sub
            target = CallByName(picked, ResourceStrings.StringTable.GetString(145910), CallType.Get, 1)
            ' Ceiling division: 8 grouped columns with groupCols 3 give 2 full groups plus one of
            ' 2 columns, so groupCount is 3; the missing third column of that last group is never
            ' read and stays Nothing.
            groupCount = (colCount - fixedCols) \ groupCols
            If (colCount - fixedCols) Mod groupCols > 0 Then groupCount = groupCount + 1
            ' Sized for the case where no row is dropped: rowCount 5, titleRows 1 and groupCount 3
            ' give 12 rows of fixedCols + groupCols columns; dropped rows leave empty slots at the
            ' end.
            ReDim result((rowCount - titleRows) * groupCount - 1, fixedCols + groupCols - 1)
            cell = Nothing
            skipNull = GetZhHlkzControl(Me).Checked
            skipZero = AltHighlightCheckBox.Checked
            blankRow = True
            outRow = 0
            col = 0
            ' The first mode emits every data row for group 1, then every row for group 2; the
            ' second mode emits all groups of one row before the next row. With 2 rows and 2
            ' groups: r1g1, r2g1, r1g2, r2g2 against r1g1, r1g2, r2g1, r2g2.
            If FirstModeOption.Checked Then
                For colStart = fixedCols + 1 To colCount Step groupCols
                    For row = titleRows + 1 To rowCount
                        outRow = outRow + 1
                        blankRow = True
                        For col = 1 To groupCols
                            If colStart + col - 1 <= colCount Then
                                cell = data(row, colStart + col - 1)
                                ' Empty text becomes Nothing, so it is written as an empty cell
                                ' and is also caught by the skipNull test.
                                If TypeName(cell) = ResourceStrings.StringTable.GetString(11418) Then
                                    If cell = "" Then cell = Nothing
                                End If
                                result(outRow - 1, fixedCols + col - 1) = cell
                                ' A value counts as droppable when skipNull is on and it is
                                ' Nothing, or when skipZero is on and it equals zero or table
                                ' entry 11050, each zero test gated by a type-name check; with
                                ' both options off nothing is dropped.
                                emptyCell = (skipNull AndAlso cell Is Nothing) OrElse (skipZero AndAlso TypeName(cell) = CStr(GetSupportValue(11418)) AndAlso cell = GetSupportValue(11050)) OrElse (skipZero AndAlso InStr(CStr(GetSupportValue(172660)), TypeName(cell), CompareMethod.Binary) > 0 AndAlso cell = 0)
                                If blankRow Then
                                    If Not emptyCell Then blankRow = False
                                End If
                            End If
                        Next
                        ' A group whose every present cell is droppable is wiped from its slot and
                        ' its fixed columns are left unfilled. outRow then steps back, so the next
                        ' record overwrites that slot.
                        If blankRow Then
                            For col = 1 To groupCols
                                result(outRow - 1, fixedCols + col - 1) = Nothing
                            Next
                        End If
                        If Not blankRow Then
                            For col = 1 To fixedCols
                                result(outRow - 1, col - 1) = data(row, col)
                            Next
                        End If
                        If blankRow Then outRow = outRow - 1
                    Next
                Next
            End If
            If SecondModeOption.Checked Then
                For row = titleRows + 1 To rowCount
                    For colStart = fixedCols + 1 To colCount Step groupCols
                        outRow = outRow + 1
                        blankRow = True
                        For col = 1 To groupCols
                            If colStart + col - 1 <= colCount Then
                                cell = data(row, colStart + col - 1)
                                If TypeName(cell) = ResourceStrings.StringTable.GetString(11418) Then
                                    If cell = "" Then cell = Nothing
                                End If
                                result(outRow - 1, fixedCols + col - 1) = cell
                                emptyCell = (skipNull AndAlso cell Is Nothing) OrElse (skipZero AndAlso TypeName(cell) = ResourceStrings.StringTable.GetString(11418) AndAlso cell = ResourceStrings.StringTable.GetString(11050)) OrElse (skipZero AndAlso InStr(CStr(GetSupportValue(172660)), TypeName(cell), CompareMethod.Binary) > 0 AndAlso cell = 0)
                                If blankRow Then
                                    If Not emptyCell Then blankRow = False
                                End If
                            End If
                        Next
                        If blankRow Then
                            For col = 1 To groupCols
                                result(outRow - 1, fixedCols + col - 1) = Nothing
                            Next
                        End If
                        If Not blankRow Then
                            For col = 1 To fixedCols
                                result(outRow - 1, col - 1) = data(row, col)
                            Next
                        End If
                        If blankRow Then outRow = outRow - 1
                    Next
                Next
            End If
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(target, 0)
            z.ScreenUpdating = False
            destRow = GetRangeRow(target)
            destCol = GetRangeColumn(target)
            destSheet = target.Parent
            If titleRows > 0 Then
                ' Title rows are copied from the top of the source block, only as wide as the
                ' fixed columns plus one group, so group 1's headings label the stacked columns;
                ' the data then starts titleRows rows lower.
                sheet.Range(rng.Cells(1), rng.Cells(titleRows, fixedCols + groupCols)).Copy(target)
                target = destSheet.Cells(destRow + titleRows, destCol)
                If titleRows > 1 Then
                    ' Group headings are cleared on every title row but the last: with titleRows 3
                    ' and destRow 5, rows 5 and 6 lose them while row 7 and the fixed columns'
                    ' titles stay.
                    destSheet.Range(destSheet.Cells(destRow, destCol + fixedCols), destSheet.Cells(destRow + titleRows - 1 - 1, destCol + fixedCols + groupCols - 1)).Value = Nothing
                End If
            End If
            ' The whole array is written, so the trailing slots left by dropped rows clear the
            ' cells below the real output.
            target = target.Resize((rowCount - titleRows) * groupCount, fixedCols + groupCols)
            target.Value = result
            ' Borders and centring cover only the rows actually filled: 12 slots with 2 dropped
            ' format 10 rows.
            With target.Resize(outRow, fixedCols + groupCols)
                .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                .HorizontalAlignment = Excel.Constants.xlCenter
            End With
            z.ScreenUpdating = True
            ActivateWorksheet(destSheet)
            ShowMessage(ResourceStrings.StringTable.GetString(175550))
            z = Nothing
        Catch ex As Exception
            ' Screen updating is restored here as well, since a failure after it was switched off
            ' would otherwise leave Excel not redrawing.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            If Err.Number <> 0 Then
                ExcelTools.ExcelHelper.MsgErr()
            End If
        End Try
    End Sub

End Class
