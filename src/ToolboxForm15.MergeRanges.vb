' Merges cells in the first area of the active Excel selection, following the form's option
' controls. Option1 hands the whole block to 超级合并. Option2 merges down rows, across columns, or
' both, in one of three ways: runs of equal values, blocks that start at each non-empty cell, or
' fixed-size groups of N_each. Before anything changes, the code checks sheet protection, block
' size and existing merged cells, then backs up the range for undo. Once DisplayAlerts is switched
' off, every exit path switches it back on.
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Private Sub MergeSelectedRanges()
        Dim N_ROW, StartIdx, i, N_COL, N_each As Integer
        Dim RNG As Microsoft.Office.Interop.Excel.Range
        Dim r1 As Object
        Dim r2 As Object
        Dim S As Microsoft.Office.Interop.Excel.Worksheet
        Try
            Dim app As Microsoft.Office.Interop.Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ' Only a cell selection continues; any other selected object ends the routine
            ' silently, before alerts are touched.
            If TypeName(app.Selection) <> "Range" Then
                Exit Sub
            End If
            S = app.ActiveSheet
            If S.ProtectContents Then
                MsgBox("[工作表受保护提示]", MsgBoxStyle.Information, "[提示标题]")
                Exit Sub
            End If
            ' Alerts are off so that merging cells holding several values does not stop on Excel's
            ' prompt about keeping only the upper-left value.
            app.DisplayAlerts = False
            RNG = app.Selection
            ' Only the first area of a multi-area selection is used.
            RNG = RNG.Areas(1)
            If RNG.Rows.Count = 1 AndAlso RNG.Columns.Count = 1 Then
                MsgBox("当前数据信息过少，无法使用该功能！", MsgBoxStyle.Information, "[提示标题]")
                app.DisplayAlerts = True
                Exit Sub
            End If
            ' Outside fill-merge mode, the whole selection is clipped to the used range, so a
            ' whole-column selection does not scan every sheet row.
            If Not (Option2.Checked AndAlso OptionMergeFill.Checked) Then
                RNG = app.Intersect(app.Selection, S.UsedRange)
            End If
            ' Intersect returns Nothing when the selection lies entirely outside the used range.
            If RNG Is Nothing Then
                MsgBox("异常错误", MsgBoxStyle.Information, "[提示标题]")
                app.DisplayAlerts = True
                Exit Sub
            End If
            ' Fill mode skips the clipping above, so size is capped instead: more than 10000
            ' columns or more than 50000 rows is refused.
            If Option2.Checked AndAlso OptionMergeFill.Checked Then
                If RNG.Columns.Count > 10000 OrElse RNG.Rows.Count > 50000 Then
                    MsgBox("超出最大列限制（10000）", MsgBoxStyle.Information, "[提示标题]")
                    app.DisplayAlerts = True
                    Exit Sub
                End If
            End If

            ' Any already merged cell aborts the run before the backup is taken and before any
            ' cell changes.
            For Each cell As Microsoft.Office.Interop.Excel.Range In RNG
                If cell.MergeCells = True Then
                    MsgBox("[已有合并单元格提示]", MsgBoxStyle.Critical, "[提示标题]")
                    app.DisplayAlerts = True
                    Exit Sub
                End If
            Next

            ' The backup is paired with the RecordOperation call at the end. The early exits below
            ' (fewer than two rows or columns) return after this backup without recording the
            ' operation.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(RNG, 0)

            If Option1.Checked Then
                超级合并(RNG)
            End If

            If Option2.Checked Then
                N_COL = RNG.Columns.Count
                N_ROW = RNG.Rows.Count
                ' The group size box starts at 0; a step of 0 would never end, so it counts as 1.
                N_each = Math.Max(1, CInt(CG_N_each.Value))

                '纵向检查合并
                If CG_Opt_ZX.Checked Then
                    ' Vertical merging needs at least two rows to form a group.
                    If N_ROW < 2 Then
                        app.DisplayAlerts = True
                        Exit Sub
                    End If
                    If CG_Opt_LX.Checked Then
                        If CG_chk_FBHBNR.Checked Then
                            ' Each column is split into runs of equal values. The loop goes one
                            ' past the last row, so the final run is flushed at the sentinel. For
                            ' example, A, A, B: i=3 differs, so rows 1-2 merge; i=4 is the
                            ' sentinel, so row 3 merges alone.
                            For f As Integer = 1 To RNG.Columns.Count
                                r2 = RNG.Cells(1, f).Value
                                StartIdx = 1
                                For i = 2 To N_ROW + 1
                                    r1 = RNG.Cells(i, f).Value
                                    ' Types are compared first, and AndAlso only evaluates r1 = r2
                                    ' when they match, so a text value is never compared with a
                                    ' number.
                                    If i = N_ROW + 1 OrElse Not (TypeName(r1) = TypeName(r2) AndAlso r1 = r2) Then
                                        app.Range(RNG.Cells(StartIdx, f), RNG.Cells(i - 1, f)).Merge()
                                        app.Range(RNG.Cells(StartIdx, f), RNG.Cells(i - 1, f)).WrapText = True
                                        r2 = r1
                                        StartIdx = i
                                    End If
                                Next i
                            Next f
                        Else
                            ' Only the first column decides the runs, and each run is merged as
                            ' one band across all N_COL columns.
                            r2 = RNG.Cells(1).Value
                            StartIdx = 1
                            For i = 2 To N_ROW + 1
                                r1 = RNG.Cells(i, 1).Value
                                If i = N_ROW + 1 OrElse Not (TypeName(r1) = TypeName(r2) AndAlso r1 = r2) Then
                                    app.Range(RNG.Cells(StartIdx, 1), RNG.Cells(i - 1, N_COL)).Merge()
                                    app.Range(RNG.Cells(StartIdx, 1), RNG.Cells(i - 1, N_COL)).WrapText = True
                                    r2 = r1
                                    StartIdx = i
                                End If
                            Next i
                        End If
                    End If
                    If OptionMergeFill.Checked Then
                        If CG_chk_FBHBKZ.Checked Then
                            ' Fill mode: every non-empty cell starts a new block that takes in the
                            ' empty cells below it. For example, X, empty, empty, Y: i=4 merges
                            ' rows 1-3; the sentinel i=5 merges row 4.
                            For f As Integer = 1 To RNG.Columns.Count
                                StartIdx = 1
                                For i = 2 To N_ROW + 1
                                    r1 = RNG.Cells(i, f).Value
                                    ' An empty cell reads as Nothing, and CStr turns it into a
                                    ' value equal to "", so empty cells never start a block.
                                    If (i < N_ROW + 1 AndAlso CStr(r1) <> "") OrElse i = N_ROW + 1 Then
                                        app.Range(RNG.Cells(StartIdx, f), RNG.Cells(i - 1, f)).Merge()
                                        app.Range(RNG.Cells(StartIdx, f), RNG.Cells(i - 1, f)).WrapText = True
                                        StartIdx = i
                                    End If
                                Next i
                            Next f
                        Else
                            ' As above, but column 1 alone sets the block boundaries, and each
                            ' block spans every column.
                            StartIdx = 1
                            For i = 2 To N_ROW + 1
                                r1 = RNG.Cells(i, 1).Value
                                If (i < N_ROW + 1 AndAlso CStr(r1) <> "") OrElse i = N_ROW + 1 Then
                                    app.Range(RNG.Cells(StartIdx, 1), RNG.Cells(i - 1, N_COL)).Merge()
                                    app.Range(RNG.Cells(StartIdx, 1), RNG.Cells(i - 1, N_COL)).WrapText = True
                                    StartIdx = i
                                End If
                            Next i
                        End If
                    End If
                    If CG_Opt_Each.Checked Then
                        ' The groups step by N_each rows. With N_ROW = 9 and N_each = 3, the
                        ' groups are rows 1-3, 4-6 and 7-9; a last, shorter group ends at the block.
                        For i = 1 To N_ROW Step N_each
                            超级合并(app.Range(RNG.Cells(i, 1), RNG.Cells(Math.Min(i - 1 + N_each, N_ROW), N_COL)))
                        Next i
                    End If
                End If

                '横向检查合并
                If CG_Opt_HX.Checked Then
                    ' Horizontal merging mirrors the vertical branch with rows and columns
                    ' swapped, and needs at least two columns.
                    If N_COL < 2 Then
                        app.DisplayAlerts = True
                        Exit Sub
                    End If
                    If CG_Opt_LX.Checked Then
                        If CG_chk_FBHBNR.Checked Then
                            ' Each row is split into runs of equal values across its columns; the
                            ' column after the last is the sentinel that flushes the final run.
                            For f As Integer = 1 To RNG.Rows.Count
                                r2 = RNG.Cells(f, 1).Value
                                StartIdx = 1
                                For i = 2 To N_COL + 1
                                    r1 = RNG.Cells(f, i).Value
                                    If i = N_COL + 1 OrElse Not (TypeName(r1) = TypeName(r2) AndAlso r1 = r2) Then
                                        app.Range(RNG.Cells(f, StartIdx), RNG.Cells(f, i - 1)).Merge()
                                        app.Range(RNG.Cells(f, StartIdx), RNG.Cells(f, i - 1)).WrapText = True
                                        r2 = r1
                                        StartIdx = i
                                    End If
                                Next i
                            Next f
                        Else
                            ' Only the first row decides the runs, and each run becomes a vertical
                            ' band spanning all N_ROW rows.
                            r2 = RNG.Cells(1).Value
                            StartIdx = 1
                            For i = 2 To N_COL + 1
                                r1 = RNG.Cells(1, i).Value
                                If i = N_COL + 1 OrElse Not (TypeName(r1) = TypeName(r2) AndAlso r1 = r2) Then
                                    app.Range(RNG.Cells(1, StartIdx), RNG.Cells(N_ROW, i - 1)).Merge()
                                    app.Range(RNG.Cells(1, StartIdx), RNG.Cells(N_ROW, i - 1)).WrapText = True
                                    r2 = r1
                                    StartIdx = i
                                End If
                            Next i
                        End If
                    End If
                    If OptionMergeFill.Checked Then
                        If CG_chk_FBHBKZ.Checked Then
                            ' Each non-empty cell in a row starts a block that absorbs the empty
                            ' cells to its right.
                            For f As Integer = 1 To RNG.Rows.Count
                                StartIdx = 1
                                For i = 2 To N_COL + 1
                                    r1 = RNG.Cells(f, i).Value
                                    If (i < N_COL + 1 AndAlso CStr(r1) <> "") OrElse i = N_COL + 1 Then
                                        app.Range(RNG.Cells(f, StartIdx), RNG.Cells(f, i - 1)).Merge()
                                        app.Range(RNG.Cells(f, StartIdx), RNG.Cells(f, i - 1)).WrapText = True
                                        StartIdx = i
                                    End If
                                Next i
                            Next f
                        Else
                            ' Row 1 alone sets the column boundaries, and each block spans every
                            ' row.
                            StartIdx = 1
                            For i = 2 To N_COL + 1
                                r1 = RNG.Cells(1, i).Value
                                If (i < N_COL + 1 AndAlso CStr(r1) <> "") OrElse i = N_COL + 1 Then
                                    app.Range(RNG.Cells(1, StartIdx), RNG.Cells(N_ROW, i - 1)).Merge()
                                    app.Range(RNG.Cells(1, StartIdx), RNG.Cells(N_ROW, i - 1)).WrapText = True
                                    StartIdx = i
                                End If
                            Next i
                        End If
                    End If
                    If CG_Opt_Each.Checked Then
                        ' Column groups step by N_each. With N_COL = 7 and N_each = 3, the groups
                        ' are columns 1-3, 4-6 and 7; Math.Min stops the last group at the block
                        ' edge.
                        For i = 1 To N_COL Step N_each
                            超级合并(app.Range(RNG.Cells(1, i), RNG.Cells(N_ROW, Math.Min(i - 1 + N_each, N_COL))))
                        Next i
                    End If
                End If
            End If

            app.DisplayAlerts = True
            app = Nothing
            ' The undo entry is recorded only when the routine reaches this point.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("[功能名称]")
            MsgBox("[完成提示]", MsgBoxStyle.Information, "[提示标题]")

        Catch ex As Exception
            ' The local app is out of scope here, so alerts are restored through the shared
            ' helper. Merges completed before the exception remain in place and no operation is
            ' recorded.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "[提示标题]")
        End Try

    End Sub

End Class
