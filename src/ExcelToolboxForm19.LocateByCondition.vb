' Selects every cell in the active worksheet whose value meets a condition typed by the user,
' searching one of three ranges picked from ConditionCombo. The input in Text1 decides the mode:
' numeric input allows size comparisons, while other input only allows wildcard equality and
' substring tests. Matching cells are gathered with Union into one range and selected together at
' the end. If nothing matches, a message is shown instead.
Imports Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ExcelToolboxForm19
    Inherits Form

    Private Sub 按条件定位()
        Try
            Dim rng As Range = Nothing
            Dim vCellValue As Object
            Dim sTJ As String
            Dim sCondition As String
            Dim bText As Boolean
            Dim bFind As Boolean
            Dim rngFind As Range
            Dim i As Range

            sTJ = Me.Text1.Text

            If sTJ = "" Then
                Me.Text1.Focus()
                Exit Sub
            End If

            ' An address of "A1" means at most cell A1 is in use, so the search ends without a
            ' message.
            If ExcelHelper.ExcelApp.ActiveSheet.UsedRange.Address(False, False) = "A1" Then
                Exit Sub
            End If

            If ConditionCombo.Text = "已用区域" Then
                rng = ExcelHelper.ExcelApp.ActiveSheet.UsedRange
            End If

            If ConditionCombo.Text = "可见区域" Then
                ' Intersecting with the used range keeps the search to cells that hold data,
                ' rather than every visible cell of the sheet.
                rng = ExcelHelper.ExcelApp.Intersect(ExcelHelper.ExcelApp.ActiveSheet.UsedRange, ExcelHelper.ExcelApp.Cells.SpecialCells(XlCellType.xlCellTypeVisible))
            End If

            If ConditionCombo.Text = "选定区域" Then
                If TypeName(ExcelHelper.ExcelApp.Selection) = "Range" Then
                    rng = ExcelHelper.ExcelApp.Selection
                Else
                    MsgBox("请先选择单元格区域！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
            End If

            ' The mode is set once from the input: "12" or "3.5" compares numbers, while "abc" or
            ' "A*" compares text.
            bText = Not IsNumeric(sTJ)
            vCellValue = Nothing
            bFind = False
            sCondition = CriteriaCombo.Text
            rngFind = Nothing

            ' Text input cannot be compared by size, so these four operators stop the search
            ' before any cell is read.
            If bText Then
                If sCondition = "(小于)" Or sCondition = "(大于)" Or sCondition = "(大于等于)" Or sCondition = "(小于等于)" Then
                    MsgBox("输入的不是数值，不能按大小比较！", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If

            For Each i In rng
                vCellValue = i.Value
                bFind = False

                ' Blank cells are skipped, so a "not equal" test never selects empty cells.
                If vCellValue Is Nothing Then
                    Continue For
                End If

                ' Cells holding Excel error values are skipped before CStr or CDbl can touch them.
                If ExcelToolbox.ToolboxModule.IsErrorValue(vCellValue) Then
                    Continue For
                End If

                If bText Then
                    Select Case sCondition
                        Case "(等于)"
                            ' Like treats the input as a wildcard pattern, so "A*" matches "Apple"
                            ' and "A?" matches "AB".
                            If CStr(vCellValue) Like sTJ Then
                                bFind = True
                            End If
                        Case "(不等于)"
                            If Not CStr(vCellValue) Like sTJ Then
                                bFind = True
                            End If
                        Case "(包含文本)"
                            If CStr(vCellValue).Contains(sTJ) Then
                                bFind = True
                            End If
                    End Select
                Else
                    ' In numeric mode, cells that are not numeric are skipped under every
                    ' operator, including "not equal".
                    If IsNumeric(vCellValue) Then
                        Select Case sCondition
                            Case "(大于等于)"
                                If CDbl(vCellValue) >= CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(大于)"
                                If CDbl(vCellValue) > CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(小于等于)"
                                If CDbl(vCellValue) <= CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(小于)"
                                If CDbl(vCellValue) < CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(等于)"
                                If CDbl(vCellValue) = CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(不等于)"
                                If CDbl(vCellValue) <> CDbl(sTJ) Then
                                    bFind = True
                                End If
                            Case "(包含文本)"
                                ' The cell's number is tested as text, so a cell holding 123
                                ' matches the input "2".
                                If CStr(vCellValue).Contains(sTJ) Then
                                    bFind = True
                                End If
                        End Select
                    End If
                End If

                ' The first match seeds rngFind because Union needs two ranges, and each later
                ' match is added to it.
                If bFind Then
                    If rngFind Is Nothing Then
                        rngFind = i
                    Else
                        rngFind = ExcelHelper.ExcelApp.Union(rngFind, i)
                    End If
                End If
            Next

            ' Selecting once at the end selects all matched cells together.
            If rngFind IsNot Nothing Then
                rngFind.Select()
            End If

            If rngFind Is Nothing Then
                MsgBox("在" & ConditionCombo.Text & "中未找到符合条件的单元格！", MsgBoxStyle.Information, "提示")
            End If

        Catch ex As Exception
            ' Any error in the search, such as a failing COM call, is reported through
            ' ExcelHelper.MsgErr.
            ExcelHelper.MsgErr()

        End Try

    End Sub

End Class
