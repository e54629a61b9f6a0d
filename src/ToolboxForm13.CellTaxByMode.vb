' Fills the cell to the right of each qualifying value in the active Excel sheet with a figure
' derived from that value, a threshold typed on the form and a seven-step table of rates and fixed
' deductions. The click handler makes sure the helper's source folder is set, then reads the
' threshold and the chosen mode. It asks for confirmation, backs up the sheet's used range, and
' writes one result per cell. Finally it records the operation with the undo helper and reports
' completion.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Private Sub CalculateTaxClick(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim mode As Integer
        Dim monthlyAverage, taxable, rate, afterTax, threshold As Decimal
        Dim gross As Decimal
        Dim app As Excel.Application
        Dim incomeForRate, bonusForRate, quickDeduction As Decimal
        Dim cell As Range
        Dim targetCells As Range

        Try
            ' Loading is tried once when the folder is empty; if it is still empty, the form
            ' closes and the handler ends before anything in the workbook is read or changed.
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelTools.ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Dim tip As New ZCTIP
                    tip.Show()
                    Exit Sub
                End If
            End If

            If ExcelTools.ExcelHelper.SourceFolder <> "" Then
                ' Each array has indexes 0 to 7, but only 1 to 7 are filled and read, so index 0
                ' stays unused.
                Dim rates(7) As Decimal
                Dim deductions(7) As Decimal
                Dim candidates(7) As Decimal

                ' Val reads leading numeric text only, so an empty or non-numeric box gives a
                ' threshold of 0.
                threshold = Val(ReadScriptTextBox(Me).Text)

                ' With no option checked, mode stays 0: every cell is skipped, yet the backup, the
                ' undo record and the completion message still happen.
                If Option1.Checked Then mode = 1
                If ReadSecondOptionRadio(Me).Checked Then mode = 2
                If GetOption3(Me).Checked Then mode = 3

                app = ExcelTools.ExcelHelper.ExcelApp

                ' The handler continues only when the selection's type name equals this resource
                ' string; otherwise it exits silently.
                If TypeName(app.Selection) = ResourceLoader.StringResources.GetString(3388) Then
                    targetCells = ExcelTools.ExcelHelper.GetUsedCellsUnion(Nothing)

                    ' The form is hidden while the Yes/No box is shown and then shown again;
                    ' answering No leaves the workbook untouched.
                    Me.Hide()
                    i = MsgBox(ResourceLoader.StringResources.GetString(559892), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ResourceLoader.StringResources.GetString(3290))
                    Me.Show()
                    If i = vbNo Then Exit Sub

                    Me.Close()

                    ' The whole used range is backed up before any write, so the undo helper can
                    ' restore the target cells' right-hand neighbours.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(app.ActiveSheet, Worksheet).UsedRange, 0)

                    For Each cell In targetCells
                        ' A cell is used only when its value's type name occurs somewhere inside
                        ' this resource string; other cells are skipped.
                        If InStr(ResourceLoader.StringResources.GetString(508730), TypeName(cell.Value)) > 0 Then

                            If mode = 1 Then
                                ' Example: value 10000 with threshold 5000 gives taxable 5000,
                                ' which falls in the up-to-12000 step, so the result is 5000 × 0.1
                                ' − 210 = 290. When taxable is zero or negative, the neighbour
                                ' cell is left as it was.
                                taxable = cell.Value - threshold
                                If taxable > 0 Then
                                    incomeForRate = taxable
                                    If incomeForRate <= 3000 Then
                                        rate = 0.03D
                                        quickDeduction = 0
                                    ElseIf incomeForRate <= 12000 Then
                                        rate = 0.1D
                                        quickDeduction = 210
                                    ElseIf incomeForRate <= 25000 Then
                                        rate = 0.2D
                                        quickDeduction = 1410
                                    ElseIf incomeForRate <= 35000 Then
                                        rate = 0.25D
                                        quickDeduction = 2660
                                    ElseIf incomeForRate <= 55000 Then
                                        rate = 0.3D
                                        quickDeduction = 4410
                                    ElseIf incomeForRate <= 80000 Then
                                        rate = 0.35D
                                        quickDeduction = 7160
                                    ElseIf incomeForRate > 80000 Then
                                        rate = 0.45D
                                        quickDeduction = 15160
                                    End If
                                    ' Offset(0, 1) overwrites whatever is in the cell directly to
                                    ' the right.
                                    cell.Offset(0, 1).Value = app.WorksheetFunction.Round(taxable * rate - quickDeduction, 2)
                                End If
                            End If

                            If mode = 2 Then
                                taxable = cell.Value - threshold
                                ' Only the step is chosen from one twelfth of the amount; the rate
                                ' and deduction are then applied once to the full amount. Example:
                                ' 60000 with threshold 0 averages 5000, which picks 0.1 and 210,
                                ' giving 60000 × 0.1 − 210 = 5790.
                                monthlyAverage = taxable / 12
                                If monthlyAverage > 0 Then
                                    bonusForRate = monthlyAverage
                                    If bonusForRate <= 3000 Then
                                        rate = 0.03D
                                        quickDeduction = 0
                                    ElseIf bonusForRate <= 12000 Then
                                        rate = 0.1D
                                        quickDeduction = 210
                                    ElseIf bonusForRate <= 25000 Then
                                        rate = 0.2D
                                        quickDeduction = 1410
                                    ElseIf bonusForRate <= 35000 Then
                                        rate = 0.25D
                                        quickDeduction = 2660
                                    ElseIf bonusForRate <= 55000 Then
                                        rate = 0.3D
                                        quickDeduction = 4410
                                    ElseIf bonusForRate <= 80000 Then
                                        rate = 0.35D
                                        quickDeduction = 7160
                                    ElseIf bonusForRate > 80000 Then
                                        rate = 0.45D
                                        quickDeduction = 15160
                                    End If
                                    cell.Offset(0, 1).Value = app.WorksheetFunction.Round(taxable * rate - quickDeduction, 2)
                                End If
                            End If

                            If mode = 3 Then
                                afterTax = cell.Value
                                rates(1) = 0.03D
                                rates(2) = 0.1D
                                rates(3) = 0.2D
                                rates(4) = 0.25D
                                rates(5) = 0.3D
                                rates(6) = 0.35D
                                rates(7) = 0.45D
                                deductions(1) = 0
                                deductions(2) = 210
                                deductions(3) = 1410
                                deductions(4) = 2660
                                deductions(5) = 4410
                                deductions(6) = 7160
                                deductions(7) = 15160
                                For i = 1 To 7
                                    ' Each candidate is the original amount that would leave
                                    ' afterTax if step i applied. Example: afterTax 9710 with
                                    ' threshold 5000 gives 9855.67, 10000, 9125, 7733.33 and lower
                                    ' values after those. The maximum, 10000, checks out, because
                                    ' mode 1 turns 10000 into 290 and 10000 − 290 = 9710.
                                    candidates(i) = (afterTax - threshold - deductions(i)) / (1 - rates(i)) + threshold
                                Next
                                ' WorksheetFunction.Max returns a Double, so CDec converts it back
                                ' to Decimal before the comparison.
                                gross = CDec(app.WorksheetFunction.Max(candidates(1), candidates(2), candidates(3), candidates(4), candidates(5), candidates(6), candidates(7)))
                                ' A result below the threshold is written as this resource string
                                ' instead of a number.
                                If gross >= threshold Then
                                    cell.Offset(0, 1).Value = app.WorksheetFunction.Round(gross, 2)
                                Else
                                    cell.Offset(0, 1).Value = ResourceLoader.StringResources.GetString(559866)
                                End If
                            End If

                        End If
                    Next

                    ' The undo record and the message come only after every cell is written. An
                    ' exception inside the loop jumps to Catch, so both are skipped and earlier
                    ' writes stay in place.
                    app = Nothing
                    ExcelTools.ExcelHelper.UndoRecord.RecordOperation(CStr(GetIndexedObject(560120)))
                    MsgBox(ResourceLoader.StringResources.GetString(560140), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If
            End If
        Catch ex As Exception
            ' TopMost is dropped so the error message is not covered by the form, then restored.
            Me.TopMost = False
            ExcelTools.ExcelHelper.MsgErr()
            Me.TopMost = True
        End Try
    End Sub

End Class
