' Returns the part of a source range that lies outside every area of an exclusion range on the
' same worksheet. It first handles the edge cases: with no exclusion, the source comes back
' unchanged; a missing source, a parent mismatch or identical addresses give Nothing. For each
' exclusion area, it joins the whole rows above and below with the whole columns left and right.
' It intersects these per-area bands, then intersects that result with the source.
Imports EXCEL必备工具箱
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Global.ExcelTools
Partial Module ExcelHelper

    Public Function GetAreaColumnRange(ByVal 源区域 As Excel.Range, ByVal 排除区域 As Excel.Range) As Excel.Range
        Dim 结果 As Excel.Range
        Dim 工作表 As Excel.Worksheet
        Dim 合并区域 As Excel.Range
        Dim 上方行 As Excel.Range
        Dim 下方行 As Excel.Range
        Dim 左侧列 As Excel.Range
        Dim 右侧列 As Excel.Range
        Dim 区域外 As Excel.Range
        Dim 列号 As Integer
        Dim 序号 As Integer
        Dim 总行数 As Integer
        Dim 总列数 As Integer
        Dim 应用 As Excel.Application
        Dim 区域数 As Integer
        Dim 行号 As Integer

        结果 = Nothing
        ' With no exclusion, the source is returned as is, including when the source itself is
        ' Nothing.
        If 排除区域 Is Nothing Then
            If 源区域 Is Nothing Then
                结果 = Nothing
            Else
                结果 = 源区域
            End If
            Return 结果
        End If
        If 源区域 Is Nothing Then
            Return 结果
        End If
        ' The same property is read by name from both parents, and if the two values differ,
        ' Nothing is returned.
        If CallByName(源区域.Parent, CStr(GetResourceString(14736)), CallType.Get) <> CallByName(排除区域.Parent, CStr(GetResourceString(14736)), CallType.Get) Then
            Return 结果
        End If
        ' If the exclusion has the same address as the source, nothing is left, so Nothing is
        ' returned.
        If 源区域.Address() = 排除区域.Address() Then
            Return 结果
        End If

        工作表 = CType(排除区域.Parent, Excel.Worksheet)
        区域外 = Nothing
        应用 = ExcelApp

        总行数 = 工作表.Cells.Rows.Count
        总列数 = 工作表.Cells.Columns.Count
        区域数 = 排除区域.Areas.Count

        '逐个区域取其上下方的整行与左右侧的整列，再求各区域之间的交集
        For 序号 = 1 To 区域数
            ' The last row is the first row plus the row count minus one; an area starting at row
            ' 2 with 3 rows ends at row 4.
            Dim 末行 As Integer = CInt(排除区域.Areas(序号).Rows.Count + CallByName(排除区域.Areas(序号).Cells(1), CStr(GetResourceString(12928)), CallType.Get) - 1)
            Dim 末列 As Integer = CInt(排除区域.Areas(序号).Columns.Count + CallByName(排除区域.Areas(序号).Cells(1), CStr(GetResourceString(13948)), CallType.Get) - 1)
            合并区域 = Nothing
            上方行 = Nothing
            下方行 = Nothing
            左侧列 = Nothing
            右侧列 = Nothing

            行号 = CInt(CallByName(排除区域.Areas(序号).Cells(1), CStr(GetResourceString(12928)), CallType.Get))
            ' An area that starts at row 1 has nothing above it, so the above band stays Nothing.
            If 行号 > 1 Then
                上方行 = CType(工作表.Rows(CStr(GetResourceString(158378)) & (行号 - 1)), Excel.Range)
            End If
            行号 = 末行
            If 行号 < 总行数 Then
                下方行 = CType(工作表.Rows((行号 + 1) & CStr(GetResourceString(12522)) & 总行数), Excel.Range)
            End If

            列号 = CInt(CallByName(排除区域.Areas(序号).Cells(1), CStr(GetResourceString(13948)), CallType.Get))
            If 列号 > 1 Then
                左侧列 = 工作表.Range(工作表.Cells(1, 1), 工作表.Cells(1, 列号 - 1)).EntireColumn
            End If
            列号 = 末列
            If 列号 < 总列数 Then
                右侧列 = 工作表.Range(工作表.Cells(1, 列号 + 1), 工作表.Cells(1, 总列数)).EntireColumn
            End If

            ' The union of the four bands is every cell outside this area's rectangle; for B2:D4
            ' that is rows 1 and 5 onward plus columns A and E onward.
            If 上方行 IsNot Nothing Then
                合并区域 = 上方行
            End If
            If 下方行 IsNot Nothing Then
                If 合并区域 Is Nothing Then
                    合并区域 = 下方行
                Else
                    合并区域 = 应用.Union(合并区域, 下方行)
                End If
            End If
            If 左侧列 IsNot Nothing Then
                If 合并区域 Is Nothing Then
                    合并区域 = 左侧列
                Else
                    合并区域 = 应用.Union(合并区域, 左侧列)
                End If
            End If
            If 右侧列 IsNot Nothing Then
                If 合并区域 Is Nothing Then
                    合并区域 = 右侧列
                Else
                    合并区域 = 应用.Union(合并区域, 右侧列)
                End If
            End If

            ' Intersecting the per-area bands keeps only cells outside all areas, and an area
            ' filling the whole sheet produces no bands and is skipped.
            If 合并区域 IsNot Nothing Then
                If 区域外 Is Nothing Then
                    区域外 = 合并区域
                Else
                    区域外 = 应用.Intersect(区域外, 合并区域)
                End If
            End If
        Next

        ' The final intersect clips the result to the source, and Application.Intersect returns
        ' Nothing when they do not overlap.
        If 区域外 IsNot Nothing Then
            If 源区域 IsNot Nothing Then
                结果 = 应用.Intersect(源区域, 区域外)
            End If
        End If
        应用 = Nothing
        Return 结果
    End Function

End Module
End Namespace
