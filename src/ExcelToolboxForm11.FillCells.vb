' Fills blank cells in the current selection, the active sheet's used range or every sheet of the
' active workbook, based on the cell directly above each one. A Yes/No prompt picks the mode: Yes
' keeps 方式一, where this method fills the cells itself; any other answer gives 方式二, where the range
' goes to 向上填充. In each scope the affected range or workbook is backed up before any cell is
' written. After that, an operation is recorded, and the form is shown again or closed depending
' on chk_PLnotClosing.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    Inherits Form

    Private Sub RunButtonClick(sender As Object, e As EventArgs) Handles Command101.Click
        Dim fillMode As String
        Dim shts As Worksheet
        Dim cell As Range
        Dim erg As Range
        Dim ABook As Microsoft.Office.Interop.Excel.Application

        ' When GetKeyState reports key 17 as down (a negative result), a dialog titled with the
        ' sender's text is shown instead and nothing is filled.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim ada As New MessageDialog
            ada.Text = sender.Text
            ada.ShowDialog()
            Exit Sub
        End If

        fillMode = "方式一"
        Me.Hide()
        ' The form is hidden before the prompt, so it stays hidden if an exception is caught
        ' later, because Show and Close run only on success.
        If MsgBox("確定○○○○嗎？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示") <> MsgBoxResult.Yes Then
            fillMode = "方式二"
        End If

        Try
            shts = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
            ABook = ExcelTools.ExcelHelper.ExcelApp

            If fillMode = "方式一" Then
                If SelectionRadio.Checked Then
                    erg = ExcelTools.ExcelHelper.GetUsedCellsUnion(Nothing)
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(erg, 0)
                    For Each cell In erg
                        ' Row 1 is skipped because Offset(-1, 0) has no row above it there.
                        If cell.Row > 1 Then
                            ' Cells are visited top to bottom, and a written value makes the next
                            ' cell's upper neighbour non-empty, so runs of blanks chain. For
                            ' example, A2="文" with A3 and A4 blank fills A3 and then A4.
                            If cell.Formula = "" And cell.Offset(-1, 0).Formula <> "" Then
                                ' The argument order tests whether the upper value's text occurs
                                ' inside the literal "文本". "本" matches, but "文本X" does not.
                                If InStr("文本", CStr(cell.Offset(-1, 0).Value)) > 0 Then
                                    cell.Value = cell.Offset(-1, 0).Value
                                End If
                            End If
                        End If
                    Next
                End If

                If ActiveSheetRadio.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(shts.UsedRange, 0)
                    For Each cell In shts.UsedRange
                        If cell.Row > 1 Then
                            If cell.Formula = "" And cell.Offset(-1, 0).Formula <> "" Then
                                If InStr("文本", CStr(cell.Offset(-1, 0).Value)) > 0 Then
                                    cell.Value = cell.Offset(-1, 0).Value
                                End If
                            End If
                        End If
                    Next
                End If

                If WorkbookRadio.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ABook.ActiveWorkbook, 1)
                    ' shts is reused here as the loop variable, so it no longer holds the active
                    ' sheet after this loop.
                    For Each shts In ABook.ActiveWorkbook.Worksheets
                        For Each cell In shts.UsedRange
                            If cell.Row > 1 Then
                                If cell.Formula = "" And cell.Offset(-1, 0).Formula <> "" Then
                                    If InStr("文本", CStr(cell.Offset(-1, 0).Value)) > 0 Then
                                        cell.Value = cell.Offset(-1, 0).Value
                                    End If
                                End If
                            End If
                        Next
                    Next
                End If
            End If

            If fillMode = "方式二" Then
                If SelectionRadio.Checked Then
                    erg = ExcelTools.ExcelHelper.GetUsedCellsUnion(Nothing)
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(erg, 0)
                    向上填充(erg)
                End If

                If ActiveSheetRadio.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(shts.UsedRange, 0)
                    向上填充(shts.UsedRange)
                End If

                If WorkbookRadio.Checked Then
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ABook.ActiveWorkbook, 1)
                    For Each shts In ABook.ActiveWorkbook.Worksheets
                        向上填充(shts.UsedRange)
                    Next
                End If
            End If

            ABook = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("關閉其它工作簿")
            If chk_PLnotClosing.Checked Then
                Me.Show()
            Else
                Me.Close()
            End If
            MsgBox("已按" & fillMode & "完成填充！", MsgBoxStyle.Information, "提示")

        Catch ex As Exception
            ' Any exception from the scopes above goes to MsgErr, and no completion message is
            ' shown.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
