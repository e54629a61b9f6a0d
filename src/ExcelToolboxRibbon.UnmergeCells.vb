' Unmerges every merged area in the selection's used part and fills each freed cell with a value
' read from that area's top-left cell. Distinct merge-area addresses are collected first, then
' each is unmerged with its number format held aside, between an undo backup and an undo record.
Imports Microsoft.Office.Tools.Ribbon
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelHost
Imports StringResources

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    Private Sub ListUniqueSelectedValues(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles 撤销合并单元格.Click
        Dim rs As Excel.Range
        Dim find As Integer

        Dim findStr As String
        Dim findFlag As Boolean
        Dim rng As Excel.Range
        Dim sht As Excel.Worksheet
        Dim xlApp As Excel.Application

        ' The sheet is changed only when GetKeyState(17) is non-negative; otherwise a dialog
        ' tagged with a property of the clicked control is shown.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                Dim sel_text As String = ""

                xlApp = ExcelTools.ExcelHelper.ExcelApp
                sht = CType(xlApp.ActiveSheet, Excel.Worksheet)
                If sht.ProtectContents Then
                    MsgBox(StringLookup.GetString(315622), MsgBoxStyle.Information, StringLookup.GetString(1158))
                    Exit Sub
                End If

                If TypeName(xlApp.Selection) <> StringLookup.GetString(1166) Then Exit Sub
                ' Intersect returns Nothing when the selection lies outside the used range, and
                ' the handler then stops.
                rng = xlApp.Intersect(CType(xlApp.Selection, Excel.Range), sht.UsedRange)
                If rng Is Nothing Then Exit Sub
                ' The backup is taken before any cell changes, so the operation recorded at the
                ' end can restore it.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(rng, 0)
                ' Slot 0 is unused and UBound(s) always points at the next free slot, so UBound =
                ' 1 means no merged area was found.
                Dim s(1) As String '合并单元格合并区域字符集合
                For Each rs In rng
                    '判断合并单元格
                    If rs.MergeCells Then
                        findStr = rs.MergeArea.Address(False, False)
                        '检查合并区域是否在集合中
                        findFlag = False
                        ' Every cell of a merge area reports the same address, so this search
                        ' keeps each area only once.
                        For find = 1 To UBound(s)
                            If s(find) = findStr Then
                                findFlag = True
                                Exit For
                            End If
                        Next
                        '如果没找到相同合并区域则添加到集合中，遍历时以保证行列只复制一次
                        If findFlag = False Then
                            s(UBound(s)) = findStr
                            ReDim Preserve s(UBound(s) + 1)
                        End If
                    End If
                Next
                If UBound(s) = 1 Then
                    MsgBox(StringLookup.GetString(174542), MsgBoxStyle.Information, StringLookup.GetString(1158))
                    Exit Sub
                End If
                ' With areas A1:B2 and C1:C3 collected, UBound is 3 and this loop visits s(1) and
                ' s(2).
                For find = 1 To UBound(s) - 1
                    rng = xlApp.Range(s(find))
                    ' The value is read before UnMerge, while the top-left cell still stands for
                    ' the whole area.
                    findStr = CStr(CallByName(rng.Cells(1), StringLookup.GetString(225214), CallType.Get))
                    sel_text = TryCast(rng.NumberFormatLocal, String) '复制区域保存原数字格式
                    rng.NumberFormatLocal = StringLookup.GetString(40876)
                    rng.UnMerge()
                    For Each rs In rng
                        rs.Formula = findStr
                    Next
                    ' If TryCast gave Nothing, it compares equal to "" in VB, so no format is
                    ' restored.
                    If sel_text <> "" Then rng.NumberFormatLocal = sel_text
                Next
                xlApp = Nothing    '使用完毕释放
                ExcelTools.ExcelHelper.UndoRecord.RecordOperation(StringLookup.GetString(234320))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(1158))
            End Try
        Else
            Dim dx As New MessageDialog With {.Tag = CallByName(sender, StringLookup.GetString(65958), CallType.Get)}
            dx.Show()
        End If
    End Sub

End Class
