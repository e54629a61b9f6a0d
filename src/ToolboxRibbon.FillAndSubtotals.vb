' Two ribbon handlers work on the part of the selection that lies inside the active sheet's used
' range. Each unprotects that range first and reprotects the sheet on every later exit, including
' errors. One splits each merged area and repeats its top-left value in all of its cells. The
' other finds marker rows whose text is "f" and writes SUM formulas into them over the
' neighbouring group of rows, copying each formula across to the last column.
Imports Microsoft.Office.Interop
Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    '================================================================================================================
    Private Sub FillUnmergedCells(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' When this key-state check returns a negative value, the button only opens a
        ' MessageDialog tagged with its label and leaves the sheet alone.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim _FrmTips As New MessageDialog
            _FrmTips.Tag = sender.Label
            _FrmTips.Show()
            Exit Sub
        End If

        Try
            Dim ar As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim wsh As Excel.Worksheet = ar.ActiveSheet

            With ar
                ' A selection that is not a range ends the handler before the sheet is
                ' unprotected, so no reprotect is needed on this path.
                If TypeName(.Selection) <> "Range" Then Exit Sub
                Dim rng As Excel.Range
                rng = .Intersect(.Selection, wsh.UsedRange)
                If rng Is Nothing Then Exit Sub

                Call SheetHelpers.Instance.UnProtectSheet(rng, 0)

                ' Addresses are stored from index 1 and the array always keeps one empty slot at
                ' the end. So UBound(arr) = 1 means no merged cell was found, and the last real
                ' entry sits at UBound(arr) - 1.
                Dim arr(1) As String
                Dim a As Excel.Range
                Dim ab As String
                For Each a In rng
                    ' Every cell of a merged area reports the same MergeArea address, so the
                    ' duplicate check below records each area once.
                    If a.MergeCells Then
                        ab = a.MergeArea.Address(False, False)
                        Dim aa As Boolean = False
                        For j = 1 To UBound(arr)
                            If arr(j) = ab Then
                                aa = True
                                Exit For
                            End If
                        Next

                        If aa Then
                        Else
                            arr(UBound(arr)) = ab
                            ReDim Preserve arr(UBound(arr) + 1)
                        End If
                    End If
                Next a

                If UBound(arr) = 1 Then
                    MsgBox("请选择带有合并单元格列再执行此功能,谢谢!", vbInformation, "EXCEL必备工具箱")
                    Call SheetHelpers.Instance.ReProtectSheet()
                    Exit Sub
                End If

                ' Example: if B2:B4 is merged and shows 10, unmerging leaves B3 and B4 empty, and
                ' this loop writes 10 into B2, B3 and B4.
                For i = 1 To UBound(arr) - 1
                    rng = .Range(arr(i))
                    Dim 起始值 = rng.Cells(1).Value
                    rng.UnMerge()
                    For Each a In rng
                        a.Value = 起始值
                    Next a
                Next i

                ar = Nothing

            End With

            Call SheetHelpers.Instance.ReProtectSheet("数据已成功同类合并,谢谢使用!")

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "EXCEL必备工具箱")
            Call SheetHelpers.Instance.ReProtectSheet()
        End Try
    End Sub


    '================================================================================================================
    Private Sub GenerateSubtotals(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim _FrmTips As New MessageDialog
            _FrmTips.Tag = sender.Label
            _FrmTips.Show()
            Exit Sub
        End If

        Try
            Dim ar As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            Dim wsh As Excel.Worksheet = ar.ActiveSheet

            With ar
                Dim a(), b, c, rowCount, h, i, k, l As Integer, arr$
                If TypeName(.Selection) <> "Range" Then Exit Sub
                Dim rng As Excel.Range
                rng = .Intersect(.Selection, wsh.UsedRange)
                If rng Is Nothing Then Exit Sub

                Call SheetHelpers.Instance.UnProtectSheet(rng, 0)

                ' Marker row numbers, relative to rng, are kept from index 1, so UBound(a) is
                ' their count.
                ReDim a(0)
                rowCount = rng.Rows.Count
                h = rng.Columns.Count
                For i = 1 To rowCount
                    ' Line feeds are removed before the comparison, so a marker split over wrapped
                    ' lines still matches.
                    arr = rng.Cells(i, 1).Value
                    arr = Replace(arr, vbLf, "")
                    If arr = "f" Or Left(arr, 2) = "f" Or Right(arr, 2) = "f" Then
                        ReDim Preserve a(UBound(a) + 1)
                        a(UBound(a)) = i
                    End If
                Next

                k = 0
                ' If the first column has no marker, every cell is searched in Cells index order.
                ' After the user confirms the found cell, rng is narrowed to start at its column,
                ' with the same rows and last column, and then rescanned. The found cell
                ' guarantees that a(1) exists.
                If UBound(a) = 0 Then
                    For i = 1 To rng.Cells.Count
                        arr = rng.Cells(i).Value
                        arr = Replace(arr, vbLf, "")
                        If arr = "f" Or Left(arr, 2) = "f" Or Right(arr, 2) = "f" Then
                            k = i
                            Exit For
                        End If
                    Next
                    If k = 0 Then MsgBox("没有发现列标""实效""标题的列,或者此单元格格式是:日期格式的列。", vbInformation, "EXCEL必备工具箱") : Call SheetHelpers.Instance.ReProtectSheet() : Exit Sub

                    l = MsgBox("请确认:" & ("标题位于单元格 " + rng.Cells(k).Address(False, False) + "," & "是否按此列执行" & "?"), vbYesNo Or vbQuestion, "EXCEL必备工具箱")
                    If l <> MsgBoxResult.Yes Then Call SheetHelpers.Instance.ReProtectSheet() : Exit Sub

                    rng = .Range(rng.Cells(1, rng.Cells(k).Column - rng.Column + 1), rng.Cells(rowCount, h))
                    If rng Is Nothing Then Call SheetHelpers.Instance.ReProtectSheet() : Exit Sub

                    ReDim a(0)
                    rowCount = rng.Rows.Count
                    h = rng.Columns.Count
                    For i = 1 To rowCount
                        arr = rng.Cells(i, 1).Value
                        arr = Replace(arr, vbLf, "")
                        If arr = "f" Or Left(arr, 2) = "f" Or Right(arr, 2) = "f" Then
                            ReDim Preserve a(UBound(a) + 1)
                            a(UBound(a)) = i
                        End If
                    Next
                End If

                ' When every row is a marker, there is no data to total.
                If a(1) = 1 And UBound(a) = rowCount Then MsgBox("发现所有同类数据,无需执行此功能。", vbCritical, "EXCEL必备工具箱") : Call SheetHelpers.Instance.ReProtectSheet() : Exit Sub

                ' If row 1 is a marker, markers head their groups: with markers at 1 and 4 in 7
                ' rows, row 1 sums rows 2-3 and row 4 sums rows 5-7. Otherwise markers close their
                ' groups: with markers at 3 and 6, row 3 sums rows 1-2, row 6 sums rows 4-5, and
                ' rows after the last marker stay untotalled. An empty group gets =0.
                For b = 1 To UBound(a)
                    If a(1) = 1 Then
                        If b < UBound(a) Then
                            c = a(b + 1) - 1
                        Else
                            c = rowCount
                        End If
                        If c > a(b) Then
                            rng.Cells(a(b), 2).Formula = "=sum(" & .Range(rng.Cells(a(b) + 1, 2), rng.Cells(c, 2)).Address(False, False) & ")"
                        Else
                            rng.Cells(a(b), 2).Formula = "=0"
                        End If
                    Else
                        If b = 1 Then
                            c = 1
                        Else
                            c = a(b - 1) + 1
                        End If
                        If c < a(b) Then
                            rng.Cells(a(b), 2).Formula = "=sum(" & .Range(rng.Cells(c, 2), rng.Cells(a(b) - 1, 2)).Address(False, False) & ")"
                        Else
                            rng.Cells(a(b), 2).Formula = "=0"
                        End If
                    End If
                    ' The formula is written in the range's second column. Because it uses
                    ' relative addresses, copying it across makes each column up to h sum its own
                    ' cells.
                    rng.Cells(a(b), 2).Copy(.Range(rng.Cells(a(b), 2), rng.Cells(a(b), h)))
                Next

                ar = Nothing

            End With

            Call SheetHelpers.Instance.ReProtectSheet("操作完成,谢谢使用!")

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "EXCEL必备工具箱")
            Call SheetHelpers.Instance.ReProtectSheet()
        End Try
    End Sub
End Class
