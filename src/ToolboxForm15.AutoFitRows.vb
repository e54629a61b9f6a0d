' Re-fits row heights in the active Excel selection so that merged cells get heights sized to
' their content, which a plain row AutoFit does not do for merged ranges. After an ordinary
' AutoFit of the selection's used part, each distinct merge area is unmerged and its first row is
' autofitted with its content centered across the former merge width. The fitted height is then
' shared out over the merge area's rows, and the cells are merged again with their alignment and
' wrap settings restored. A list of addresses makes sure each merge area is handled only once.
' With the HG_HBfirst option, a dictionary keyed by row number carries heights set by earlier
' merge areas into later ones. DoEvents runs once per row or per unmerged area, so the progress
' bar updates and the form's closing flag can end the work early.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub AutoFitSelectedRows()

        Dim hbFirst As Boolean
        Dim sheet As Worksheet
        Dim selRange As Range
        Dim totalRows As Integer
        Dim mergedAddresses As List(Of String)
        Dim firstRow As Range
        Dim remainHeight, rowHeight, avgHeight, firstRowHeight As Double
        Dim rowHeights As Dictionary(Of Integer, Double)
        Dim areaIndex As Integer
        Dim areaRange As Range
        Dim rowRange As Range
        Dim cellRange As Range
        Dim rowIndex As Integer
        Dim mergedWrap As Boolean
        Dim rowNumber As Integer
        Dim mergeArea As Range
        Dim hAlign As Integer

        Try

            ' Exits quietly when no workbook is open, because ActiveSheet would have nothing to
            ' return.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub

            Dim wrapText As Boolean
            wrapText = HG_WrapText.Checked
            hbFirst = HG_HBfirst.Checked

            sheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Worksheet)

            ' Proceeds only when the selection's type name matches BoxInt(3388); any other kind of
            ' selection shows a message and stops.
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> CStr(BoxInt(3388)) Then
                MsgBox(BoxInt(521858), MsgBoxStyle.Information, BoxInt(3290))
                Exit Sub
            End If

            If sheet.ProtectContents Then
                MsgBox(BoxInt(521912), MsgBoxStyle.Information, BoxInt(3290))
                Exit Sub
            End If

            selRange = CType(ExcelTools.ExcelHelper.ExcelApp.Selection, Range)
            ' Intersecting with UsedRange keeps whole-column or whole-sheet selections from
            ' looping over every empty row. When there is no overlap the result is Nothing and the
            ' method ends.
            selRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(sheet.UsedRange, selRange)

            If selRange Is Nothing Then Exit Sub

            ' Every selected row is autofitted first, so rows with no merges are already done and
            ' the merged-cell pass below only adjusts rows that merges touch.
            selRange.EntireRow.AutoFit()

            ' MergeCells returns DBNull for a mix of merged and unmerged cells and True when all
            ' cells are merged. Only False, meaning no merged cells at all, reaches the message
            ' and exit.
            If Not (IsDBNull(selRange.MergeCells) OrElse selRange.MergeCells) Then
                MsgBox(String.Format(CStr(BoxInt(521964))), MsgBoxStyle.Information, BoxInt(3290))
                Exit Sub
            End If

            totalRows = 0

            ' The progress maximum is the total row count across all areas. Merged areas add one
            ' per row and other areas add their whole row count, so the bar ends exactly at this
            ' value.
            For areaIndex = 1 To GetAreasCount(selRange.Areas)
                totalRows = totalRows + selRange.Areas(areaIndex).Rows.Count
            Next

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            SetBusyState(True)

            ProgressBar1.Value = 0
            ProgressBar1.Maximum = totalRows

            mergedAddresses = New List(Of String)
            mergeArea = Nothing
            firstRow = Nothing
            remainHeight = 0
            rowHeight = 0
            avgHeight = 0
            firstRowHeight = 0
            rowHeights = New Dictionary(Of Integer, Double)
            rowNumber = 0

            For Each areaRange In selRange.Areas

                If IsDBNull(areaRange.MergeCells) OrElse areaRange.MergeCells Then

                    GetRangeCount(areaRange.Columns)

                    For Each rowRange In areaRange.Rows

                        ProgressBar1.Value = ProgressBar1.Value + 1
                        System.Windows.Forms.Application.DoEvents()

                        ' The closing flag can be set during DoEvents. Application settings are
                        ' restored before leaving mid-loop.
                        If _isClosing Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            Exit Sub
                        End If

                        If IsDBNull(rowRange.MergeCells) OrElse rowRange.MergeCells Then

                            For Each cellRange In rowRange.Cells

                                If cellRange.MergeCells Then

                                    mergeArea = cellRange.MergeArea

                                    ' A merge area that spans several selected rows is met once
                                    ' for each of those rows. The address list skips it after the
                                    ' first time, and its final size is the count reported at the
                                    ' end.
                                    If Not mergedAddresses.Contains(mergeArea.Address) Then

                                        mergedAddresses.Add(mergeArea.Address)

                                        ' Saves the first row's current height, read through the
                                        ' property named by BoxInt(7710), so it can be put back
                                        ' after the temporary fit.
                                        firstRowHeight = CDbl(CallByName(mergeArea.Rows(1), CStr(BoxInt(7710)), CallType.Get))

                                        ' Zero means no alignment was read, and then nothing is
                                        ' reapplied after merging.
                                        hAlign = 0
                                        If mergeArea.HorizontalAlignment IsNot Nothing Then
                                            hAlign = CInt(mergeArea.HorizontalAlignment)
                                        End If

                                        mergedWrap = CBool(mergeArea.WrapText)

                                        mergeArea.UnMerge()

                                        firstRow = CType(mergeArea.Rows(1), Range)
                                        ' Centering across the selection spreads the first row's
                                        ' text over the unmerged columns, so the AutoFit below
                                        ' measures the text against the combined width.
                                        firstRow.HorizontalAlignment = XlHAlign.xlHAlignCenterAcrossSelection

                                        If wrapText Then
                                            firstRow.WrapText = True
                                        End If

                                        firstRow.EntireRow.AutoFit()

                                        ' remainHeight starts as the full height the merged
                                        ' content needs and shrinks as rows take their shares.
                                        remainHeight = CDbl(firstRow.RowHeight)

                                        ' Restores the first row's original height, so the
                                        ' share-out loop starts from the existing heights.
                                        CallByName(mergeArea.Rows(1), CStr(BoxInt(7710)), CallType.Let, firstRowHeight)

                                        ' For example, a fitted height of 60 over a 3-row merge
                                        ' gives avgHeight 20.
                                        avgHeight = remainHeight / mergeArea.Rows.Count

                                        For rowIndex = 1 To mergeArea.Rows.Count

                                            rowNumber = CInt(CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(12928)), CallType.Get))

                                            ' Once the needed height has been used up, the
                                            ' remaining rows are left alone, except for the
                                            ' hbFirst case below.
                                            If remainHeight > 0 Then

                                                rowHeight = CDbl(CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Get))

                                                If hbFirst Then

                                                    ' A row that no earlier merge area has sized is set
                                                    ' to exactly the average, even if this shrinks it. A
                                                    ' row that was already sized only grows.
                                                    If Not rowHeights.Keys.Contains(rowNumber) Then
                                                        CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Let, avgHeight)
                                                        remainHeight = remainHeight - CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Get)
                                                    Else
                                                        If avgHeight > rowHeight Then
                                                            CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Let, avgHeight)
                                                        End If
                                                        ' Subtracts the height the row actually has after
                                                        ' the change. Example: remain 60, avg 20, row
                                                        ' already 30, so the row stays 30 and remain becomes
                                                        ' 30. A next row of 15 is raised to 20, leaving 10.
                                                        remainHeight = remainHeight - IIf(avgHeight > rowHeight, CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Get), rowHeight)
                                                    End If

                                                    ' Records the row's final height so that later merge
                                                    ' areas sharing this row treat it as already sized.
                                                    rowHeights(rowNumber) = CDbl(CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Get))

                                                Else

                                                    ' Without hbFirst, rows only ever grow. Heights from
                                                    ' the first AutoFit are kept when they are taller
                                                    ' than the share.
                                                    If avgHeight > rowHeight Then
                                                        CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Let, avgHeight)
                                                    End If
                                                    remainHeight = remainHeight - IIf(avgHeight > rowHeight, CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Get), rowHeight)

                                                End If

                                            Else

                                                ' With hbFirst, leftover rows that no earlier merge
                                                ' area has sized get height 0.
                                                If hbFirst Then
                                                    If Not rowHeights.Keys.Contains(rowNumber) Then
                                                        CallByName(mergeArea.Rows(rowIndex), CStr(BoxInt(7710)), CallType.Let, 0)
                                                    End If
                                                End If

                                            End If

                                        Next

                                        ' Re-merging covers exactly the address that was unmerged,
                                        ' so the sheet's merge layout is unchanged.
                                        mergeArea.Merge()

                                        ' Puts back the alignment that was replaced by
                                        ' center-across-selection.
                                        If hAlign <> 0 Then
                                            mergeArea.HorizontalAlignment = hAlign
                                        End If

                                        ' With the wrap option on, wrapping stays on after the
                                        ' merge; otherwise the merge area's original wrap setting
                                        ' is restored.
                                        If Not wrapText Then
                                            mergeArea.WrapText = mergedWrap
                                        End If

                                    End If

                                End If

                            Next

                        End If

                    Next

                Else

                    ProgressBar1.Value = ProgressBar1.Value + areaRange.Rows.Count
                    System.Windows.Forms.Application.DoEvents()

                    If _isClosing Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        Exit Sub
                    End If

                End If

            Next

            ' Records the whole operation with the ExcelTools undo helper under the name from
            ' BoxInt(521996).
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(BoxInt(521996)))

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            SetBusyState(False)

            Me.Activate()

            ' Reports how many distinct merge areas were processed.
            MsgBox(CStr(BoxInt(522028)) & mergedAddresses.Count, MsgBoxStyle.Information, BoxInt(3290))

        Catch ex As System.Exception

            ' Any exception is reported through MsgErr, and the method ends.
            ExcelTools.ExcelHelper.MsgErr()

        End Try

    End Sub

End Class
