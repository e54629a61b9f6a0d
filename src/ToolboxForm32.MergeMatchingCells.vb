' Reorders a worksheet's columns by their header text, putting the titles named in columnOrder
' leftmost in that order. It first records and unmerges every merged area it meets in the top
' rows, then reads the header row's non-blank titles into an array indexed by column number. For
' each wanted title it applies two sheet column operations and shifts the array to match, so later
' searches see the new order. A close request stops the loop early, and on a stop, a normal end or
' an error the recorded areas are merged again at their old addresses.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class ToolboxForm32
    Inherits Form


    Private Sub MergeMatchingCells(ByRef ws As Excel.Worksheet, headerRow As Integer, ByRef columnOrder As List(Of String),
                        rangeAddress As String)
        Dim rowRange As Excel.Range
        Dim scope As Excel.Range
        Dim firstCol As Integer, lastCol As Integer
        Dim startCol As Integer, endCol As Integer
        Dim titles() As String
        Dim cellText As String
        Dim targetSheet As Excel.Worksheet
        Dim rowCount As Integer
        Dim mergedAreas As List(Of String)
        Dim mergeArea As Excel.Range
        Dim address As String
        Dim cell As Excel.Range

        Dim iRow As Integer
        Dim iCol As Integer
        Dim col As Integer
        Dim i As Integer
        Dim pass As Integer
        Dim j As Integer
        Dim k As Integer

        Try
            If IsSheetProtected(ws) Then
                MsgBox("工作表 " & ws.Name & " 当前状态不支持该操作，请更换其他工作表。", MsgBoxStyle.Information,
                       "提示")
                Exit Sub
            End If

            ' The header row is clipped to the optional range and then to the used range; Nothing
            ' means no header cells are in scope, so the sheet is left untouched.
            rowRange = ws.Rows(headerRow)
            scope = ws.Cells
            If rangeAddress <> "" Then
                scope = ws.Range(rangeAddress)
            End If
            rowRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(rowRange, scope)
            If rowRange IsNot Nothing Then
                rowRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(rowRange, ws.UsedRange)
            End If
            If rowRange Is Nothing Then Exit Sub

            firstCol = 0
            lastCol = 0
            ' startCol and endCol come from the first and last cells of the clipped row, and
            ' titles is sized to endCol so it can be indexed by sheet column number.
            startCol = CInt(CallByName(rowRange.Cells(1), CStr(ToVariant(13948)), CallType.Get))
            endCol = CInt(CallByName(rowRange.Cells(rowRange.Cells.Count), CStr(ToVariant(13948)), CallType.Get))
            ReDim titles(endCol)
            cellText = ""

            targetSheet = ws
            ' Only the first 1000 rows at most are scanned for merged cells.
            rowCount = ExcelTools.ExcelHelper.GetLastRow(ws, 0)
            If rowCount > 1000 Then
                rowCount = 1000
            End If

            mergedAreas = New List(Of String)
            cell = Nothing
            mergeArea = Nothing
            address = ""
            ' Each area is unmerged once and its address kept; for example, if A1:C1 is merged,
            ' visiting A1 stores "A1:C1", so B1 and C1 are no longer merged when reached, and the
            ' list later drives re-merging.
            For iRow = 1 To rowCount
                For iCol = 1 To endCol
                    cell = targetSheet.Cells(iRow, iCol)
                    If cell.MergeCells Then
                        mergeArea = cell.MergeArea
                        address = mergeArea.Address(False, False, Excel.XlReferenceStyle.xlA1)
                        If Not mergedAreas.Contains(address) Then
                            mergedAreas.Add(address)
                            UnmergeRange(mergeArea)
                        End If
                    End If
                Next
            Next

            ' firstCol and lastCol bound the titled columns, and blank headers between them stay
            ' Nothing in titles.
            For col = startCol To endCol
                cellText = CStr(CallByName(ws.Cells(headerRow, col), CStr(ToVariant(10206)), CallType.Get))
                cellText = Trim(cellText)
                If cellText <> "" Then
                    If firstCol = 0 Then
                        firstCol = col
                    End If
                    titles(col) = cellText
                    lastCol = col
                End If
            Next
            ' If no header has text, lastCol stays 0 and titles keeps only slot 0.
            ReDim Preserve titles(lastCol)

            SetBusyState(True)
            ProgressBar1.Value = 0
            ' The maximum uses the span before firstCol starts advancing.
            ProgressBar1.Maximum = columnOrder.Count * (lastCol - firstCol)

            For i = 0 To columnOrder.Count - 1
                ' Contains searches the whole array, including slots left of firstCol.
                If titles.Contains(columnOrder(i)) Then
                    ' A title already at the next slot only advances firstCol.
                    If titles(firstCol) = columnOrder(i) Then
                        firstCol += 1
                    Else
                        ' Example with headers A,B,C in columns 1-3 and order {"B","A"}: B is
                        ' found at j=2, titles becomes B,A,C and firstCol becomes 2; A then
                        ' matches titles(2) at once, firstCol becomes 3, and the final order is
                        ' B,A,C.
                        For pass = 1 To lastCol - firstCol
                            ProgressBar1.Value += 1
                            Application.DoEvents()
                            ' A close request restores the application flags and jumps to
                            ' re-merging, skipping the remaining columnOrder entries.
                            If _isClosing Then
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                                ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                                GoTo RemergeAreas
                            End If
                            For j = firstCol To lastCol
                                If titles(j) = columnOrder(i) Then
                                    ' Titles from firstCol to j-1 shift one slot right so the
                                    ' matched title can take firstCol.
                                    For k = j To firstCol + 1 Step -1
                                        titles(k) = titles(k - 1)
                                    Next
                                    titles(firstCol) = columnOrder(i)
                                    CallByName(targetSheet.Columns(j), CStr(ToVariant(425138)), CallType.Method)
                                    CallByName(targetSheet.Columns(firstCol), CStr(ToVariant(44174)), CallType.Method)
                                    firstCol += 1
                                    Exit For
                                End If
                            Next
                        Next
                    End If
                Else
                    ' A title missing from the header still advances progress by the passes it
                    ' would have used.
                    ProgressBar1.Value += lastCol - firstCol
                    Application.DoEvents()
                    If _isClosing Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        GoTo RemergeAreas
                    End If
                End If
            Next

RemergeAreas:
            ' Alerts are off so that merging does not stop on an Excel prompt.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
            For Each address In mergedAreas
                targetSheet.Range(address).Merge()
            Next
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            SetBusyState(False)
            targetSheet = Nothing
        Catch ex As Exception
            ' A failure part way gives the form back and merges the recorded areas again, as a
            ' stop does, then hands the error to the caller, which reports it in place of success.
            SetBusyState(False)
            ' mergedAreas is Nothing when the failure came before the list was created, and then
            ' there is nothing to re-merge.
            If mergedAreas IsNot Nothing Then
                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
                For Each address In mergedAreas
                    targetSheet.Range(address).Merge()
                Next
                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            End If
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether the shared Instance is currently Nothing.
    ''' </summary>
    Friend Shared Function IsInstanceNull() As Boolean
        Return (Instance Is Nothing)
    End Function

End Class
