' Computes tax figures for the numeric cells in the active Excel selection and writes each result
' into the cell one column to the right. A deduction amount comes from a text box, and one of
' three options chooses the mode: direct tax on a salary, tax on a bonus whose bracket is picked
' from one twelfth of the amount, or working back from an after-tax figure to a pre-tax one. The
' used range of the sheet is backed up before any cell is written, and the operation is recorded
' after the loop so it can be undone.
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm13
    Inherits Form

    Private Sub GenerateReportClick(sender As Object, e As EventArgs) Handles NewButton3.Click
        Dim i, calcType As Integer
        Dim kcs, ynse, sl, shgz As Decimal
        Dim sqzd As Decimal
        Dim xlApp As Excel.Application
        Dim ysje, yjje As Decimal
        Dim rng As Excel.Range
        Dim myr As Excel.Range
        Dim yjs, qzd As Decimal
        Dim sqsz() As Decimal
        Try
            Dim slsz(7) As Decimal
            Dim kcsz(7) As Decimal
            ReDim sqsz(7)
            ' Text that is not numeric makes CDbl throw, which ends in the Catch before anything
            ' is written.
            qzd = CDec(CDbl(GetNewJs(Me).Text))

            ' If no option is checked, calcType stays 0, so the loop writes nothing.
            If NewOption1.Checked Then
                calcType = 1
            End If
            If NewOption2.Checked Then
                calcType = 2
            End If
            If NewOption3.Checked Then
                calcType = 3
            End If

            xlApp = ExcelTools.ExcelHelper.ExcelApp
            ' Returns quietly, with no message, when the selection's type name differs from the
            ' indexed string.
            If TypeName(xlApp.Selection) <> CStr(GetIndexedObject(3388)) Then
                Exit Sub
            End If
            rng = ExcelTools.ExcelHelper.GetUsedCellsUnion(Nothing)

            ' The form is hidden while the confirmation box is up and shown again afterwards, so a
            ' No answer leaves the form open; a Yes closes it.
            Me.Hide()
            i = MsgBox(GetIndexedObject(559892), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetIndexedObject(3290))
            Me.Show()
            If i = vbNo Then
                Exit Sub
            End If
            Me.Close()

            ' The backup is taken before the loop changes any cells, so the later RecordOperation
            ' call can restore them.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(CType(xlApp.ActiveSheet, Excel.Worksheet).UsedRange, 0)

            For Each myr In rng
                ' Only cells whose value type name appears in the resource string are processed;
                ' any other cell is skipped.
                If InStr(ResourceLoader.StringResources.GetString(508730), TypeName(myr.Value)) > 0 Then
                    '工资薪金
                    If calcType = 1 Then
                        ' Worked example with deduction 3500 and cell value 8000: ynse is 4500,
                        ' which falls in the 0.1 bracket with 105 subtracted, giving 450 - 105 =
                        ' 345. When ynse is zero or less, the adjacent cell is left unchanged.
                        ynse = myr.Value - qzd
                        If ynse > 0 Then
                            ysje = ynse
                            If ysje <= 1500 Then
                                sl = 0.03
                                kcs = 0
                            ElseIf ysje <= 4500 Then
                                sl = 0.1
                                kcs = 105
                            ElseIf ysje <= 9000 Then
                                sl = 0.2
                                kcs = 555
                            ElseIf ysje <= 35000 Then
                                sl = 0.25
                                kcs = 1005
                            ElseIf ysje <= 55000 Then
                                sl = 0.3
                                kcs = 2755
                            ElseIf ysje <= 80000 Then
                                sl = 0.35
                                kcs = 5505
                            ElseIf ysje > 80000 Then
                                sl = 0.45
                                kcs = 13505
                            End If
                            myr.Offset(0, 1).Value = xlApp.WorksheetFunction.Round(ynse * sl - kcs, 2)
                        End If
                    End If

                    '年终奖
                    If calcType = 2 Then
                        ynse = myr.Value - qzd
                        ' The bracket is chosen from ynse / 12, but the rate is applied to the
                        ' whole ynse. With deduction 0 and value 24000, yjs is 2000, giving the
                        ' 0.1 bracket and 2400 - 105 = 2295.
                        yjs = ynse / 12
                        If yjs > 0 Then
                            yjje = yjs
                            If yjje <= 1500 Then
                                sl = 0.03
                                kcs = 0
                            ElseIf yjje <= 4500 Then
                                sl = 0.1
                                kcs = 105
                            ElseIf yjje <= 9000 Then
                                sl = 0.2
                                kcs = 555
                            ElseIf yjje <= 35000 Then
                                sl = 0.25
                                kcs = 1005
                            ElseIf yjje <= 55000 Then
                                sl = 0.3
                                kcs = 2755
                            ElseIf yjje <= 80000 Then
                                sl = 0.35
                                kcs = 5505
                            ElseIf yjje > 80000 Then
                                sl = 0.45
                                kcs = 13505
                            End If
                            myr.Offset(0, 1).Value = xlApp.WorksheetFunction.Round(ynse * sl - kcs, 2)
                        End If
                    End If

                    '税后反推税前
                    If calcType = 3 Then
                        shgz = myr.Value
                        slsz(1) = 0.03
                        slsz(2) = 0.1
                        slsz(3) = 0.2
                        slsz(4) = 0.25
                        slsz(5) = 0.3
                        slsz(6) = 0.35
                        slsz(7) = 0.45
                        kcsz(1) = 0
                        kcsz(2) = 105
                        kcsz(3) = 555
                        kcsz(4) = 1005
                        kcsz(5) = 2755
                        kcsz(6) = 5505
                        kcsz(7) = 13505
                        ' Each bracket is inverted on the assumption that the answer lies in it.
                        ' With 8000 after tax and deduction 3500, the results are 8139.18, 8383.33
                        ' and 8431.25 for the first three brackets, and the later brackets give
                        ' smaller values.
                        For i = 1 To 7
                            sqsz(i) = (shgz - qzd - kcsz(i)) / (1 - slsz(i)) + qzd
                        Next
                        ' The largest candidate is kept. In the example this is 8431.25, and its
                        ' tax (0.2 × 4931.25 - 555 = 431.25) leads back to exactly 8000.
                        sqzd = xlApp.WorksheetFunction.Max(sqsz(1), sqsz(2), sqsz(3), sqsz(4), sqsz(5), sqsz(6), sqsz(7))
                        ' A result below the deduction cannot be reached by any bracket, so the
                        ' indexed message is written in place of a number.
                        If sqzd >= qzd Then
                            myr.Offset(0, 1).Value = xlApp.WorksheetFunction.Round(sqzd, 2)
                        Else
                            myr.Offset(0, 1).Value = GetIndexedObject(559866)
                        End If
                    End If
                End If
            Next

            xlApp = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(560120))
            MsgBox(ResourceLoader.StringResources.GetString(560140), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            ' TopMost is dropped while the error box shows so the form does not cover it, and then
            ' set again.
            Me.TopMost = False
            ExcelTools.ExcelHelper.MsgErr()
            Me.TopMost = True
        End Try
    End Sub

End Class
