' Fills the column to the right of each qualifying cell in Excel with either the income tax due on
' the cell's value or the gross amount needed to reach the cell's after-tax value. Both modes
' share one seven-bracket rate and quick-deduction table and one total deduction scaled by the
' chosen number of months. The used range is backed up before any cell is written, and the
' operation is logged afterwards so it can be undone.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Private Sub CalculateIncomeTax(ByVal sender As Object, ByVal e As System.EventArgs) Handles NButton3.Click
        Dim i As Integer, mode As Integer
        Dim cells As Excel.Range
        Dim quickDeduction As Decimal, taxable As Decimal, rate As Decimal, afterTax As Decimal
        Dim months As Integer
        Dim deduction As Decimal
        Dim app As Excel.Application
        Dim message As String
        Dim maxGross As Decimal
        Dim cell As Excel.Range
        Try
            ' If no source folder is set, one load is tried; if it is still empty, the form
            ' closes, another form is shown and nothing is calculated.
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelTools.ExcelHelper.SourceFolder = "" Then
                    Me.Close()
                    Call New ZCTIP().Show()
                    Exit Sub
                End If
            End If
            If ExcelTools.ExcelHelper.SourceFolder <> "" Then
                ' Converts the zero-based list index to a month count, so index 11 gives 12
                ' months, and the monthly deduction in NJs is multiplied by that count.
                months = ComYF.SelectedIndex + 1
                deduction = CDbl(NJs.Text) * months
                Dim rates(7) As Decimal
                Dim quickDeductions(7) As Decimal
                Dim grossValues(7) As Decimal
                ' If neither option is checked, mode stays 0 and the loop writes nothing.
                If NOption1.Checked Then mode = 1
                If NOption3.Checked Then mode = 3
                app = ExcelTools.ExcelHelper.ExcelApp
                If TypeName(app.Selection) = CStr(GetIndexedObject(3388)) Then
                    cells = ExcelTools.ExcelHelper.GetUsedCellsUnion(Nothing)
                    If cells Is Nothing Then Exit Sub
                    Me.Hide()
                    message = ResourceLoader.StringResources.GetString(560714)
                    If mode = 3 Then
                        message = ResourceLoader.StringResources.GetString(560736)
                    End If
                    i = MsgBox(CStr(GetIndexedObject(560756)) & message & ResourceLoader.StringResources.GetString(560818), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetIndexedObject(3290))
                    Me.Show()
                    ' The value 7 is MsgBoxResult.No, so declining stops before any backup or
                    ' write.
                    If i = 7 Then Exit Sub
                    Me.Close()
                    ' The backup must come before the loop because every result overwrites the
                    ' cell one column to the right.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(app.ActiveSheet, Excel.Worksheet).UsedRange, 0)
                    For Each cell In cells
                        ' Only cells whose value type name appears in the looked-up string are
                        ' processed; other cells are skipped untouched.
                        If InStr(CStr(GetIndexedObject(508730)), TypeName(cell.Value)) > 0 Then
                            If mode = 1 Then
                                ' The taxable amount is the cell value minus the total deduction;
                                ' zero or negative amounts leave the neighbour cell unchanged.
                                taxable = CDec(cell.Value - deduction)
                                If taxable > 0 Then
                                    Select Case taxable
                                        Case Is <= 36000
                                            rate = 0.03
                                            quickDeduction = 0
                                        Case Is <= 144000
                                            rate = 0.1
                                            quickDeduction = 2520
                                        Case Is <= 300000
                                            rate = 0.2
                                            quickDeduction = 16920
                                        Case Is <= 420000
                                            rate = 0.25
                                            quickDeduction = 31920
                                        Case Is <= 660000
                                            rate = 0.3
                                            quickDeduction = 52920
                                        Case Is <= 960000
                                            rate = 0.35
                                            quickDeduction = 85920
                                        Case Is > 960000
                                            rate = 0.45
                                            quickDeduction = 181920
                                    End Select
                                    ' Example: taxable 50000 falls in the 10% bracket, so the tax
                                    ' is 50000 × 0.1 − 2520 = 2480.
                                    cell.Offset(0, 1).Value = app.WorksheetFunction.Round(taxable * rate - quickDeduction, 2)
                                End If
                            End If
                            If mode = 3 Then
                                afterTax = CDec(cell.Value)
                                rates(1) = 0.03
                                rates(2) = 0.1
                                rates(3) = 0.2
                                rates(4) = 0.25
                                rates(5) = 0.3
                                rates(6) = 0.35
                                rates(7) = 0.45
                                quickDeductions(1) = 0
                                quickDeductions(2) = 2520
                                quickDeductions(3) = 16920
                                quickDeductions(4) = 31920
                                quickDeductions(5) = 52920
                                quickDeductions(6) = 85920
                                quickDeductions(7) = 181920
                                For i = 1 To 7
                                    ' Each bracket's linear formula is inverted: gross minus
                                    ' deduction is solved from afterTax = gross − (rate × (gross −
                                    ' deduction) − quickDeduction). The loop reuses i, whose
                                    ' message-box result is no longer needed.
                                    grossValues(i) = (afterTax - deduction - quickDeductions(i)) / (1 - rates(i)) + deduction
                                Next
                                ' Taking the maximum picks the right bracket. For example, with
                                ' after-tax 47520 and deduction 0, the candidates are 48989.69,
                                ' 50000, 38250 and lower values, so the result is 50000, which is
                                ' taxed at 2480 by mode 1.
                                maxGross = app.WorksheetFunction.Max(grossValues(1), grossValues(2), grossValues(3), grossValues(4), grossValues(5), grossValues(6), grossValues(7))
                                ' A gross below the deduction would imply a negative taxable
                                ' amount, so a message string is written in place of a number.
                                If maxGross >= deduction Then
                                    cell.Offset(0, 1).Value = app.WorksheetFunction.Round(maxGross, 2)
                                Else
                                    cell.Offset(0, 1).Value = ResourceLoader.StringResources.GetString(559866)
                                End If
                            End If
                        End If
                    Next
                    app = Nothing
                    ExcelTools.ExcelHelper.UndoRecord.RecordOperation(GetIndexedObject(560968))
                    MsgBox(ResourceLoader.StringResources.GetString(560992), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If
            End If
        Catch ex As Exception
            ' TopMost is lowered while the error box is shown and restored afterwards, so the form
            ' stays on top once the box is closed.
            Me.TopMost = False
            MsgBox(ex.Message)
            Me.TopMost = True
        End Try
    End Sub
End Class
