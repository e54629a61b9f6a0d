' Helpers around an Excel application and its workbooks: a normalized edit-distance similarity
' score for two strings, a blank-worksheet test that can reset cell A1, a list of open workbook
' names, an exact sheet-name lookup and a splitter on a multi-character separator. Each function
' catches its own exceptions, reports them by message box or MsgErr, and returns a default or the
' partial result instead of throwing. Only GetWorkbookNames reads shared state, the ExcelApp
' reference, so the calls need no order.
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop.Excel
Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>
    ''' 字符串相似度算法
    ''' </summary>
    ''' <param name="STR1">比较字符串1</param>
    ''' <param name="STR2">比较字符串2</param>
    ''' <param name="忽略大小写"></param>
    ''' <param name="忽略标点"></param>
    ''' <returns>比较结果(大于等于0，小于等于1，1为最相似)</returns>
    Public Function 比较字符串相似度(ByVal STR1 As String, ByVal STR2 As String, ByVal 忽略大小写 As Boolean, ByVal 忽略标点 As Boolean) As Decimal
        Dim matrix(,) As Integer, n, m, i, j As Integer
        Dim x, y As Char
        Dim temp, temp2, cost As Integer
        ' A null input leaves the function with the Decimal default, 0.
        If STR1 Is Nothing Or STR2 Is Nothing Then Exit Function
        Try
            If 忽略大小写 Then STR1 = STR1.ToLower() : STR2 = STR2.ToLower()
            If 忽略标点 Then
                STR1 = STR1.Replace("。", "").Replace(",", "").Replace(".", "").Replace(",", "").Replace(" ", "").Replace("		", "").Replace(vbCrLf, "")
                STR2 = STR2.Replace("。", "").Replace(",", "").Replace(".", "").Replace(",", "").Replace(" ", "").Replace("		", "").Replace(vbCrLf, "")
            Else
                STR1 = STR1.Replace("		", "").Replace(vbCrLf, "")
                STR2 = STR2.Replace("		", "").Replace(vbCrLf, "")
            End If
            m = STR1.Length
            n = STR2.Length

            ' Both strings empty after stripping count as identical, and otherwise the divisor on
            ' the return line is at least 1.
            If m = 0 And n = 0 Then Return 1 '防止除以0的bug
            ' Row 0 and column 0 hold the distance from an empty prefix; the extra last row and
            ' column are never filled.
            ReDim matrix(m + 1, n + 1)
            For i = 0 To m
                matrix(i, 0) = i
            Next
            For i = 0 To n
                matrix(0, i) = i
            Next
            For i = 1 To m
                x = STR1(i - 1)
                For j = 1 To n
                    y = STR2(j - 1)
                    If x = y Then cost = 0 Else cost = 1
                    ' Cell (i, j) is the edit distance between the first i characters of STR1 and
                    ' the first j of STR2, the cheapest of a deletion, an insertion or a
                    ' substitution.
                    temp = Math.Min(matrix(i - 1, j) + 1, matrix(i, j - 1) + 1)
                    temp2 = matrix(i - 1, j - 1) + cost
                    matrix(i, j) = Math.Min(temp, temp2)
                Next
            Next
            ' Example: "kitten" against "sitting" has distance 3 and longest length 7, so the
            ' score is 1 - 3/7, about 0.571; equal strings give 1.
            Return 1 - (matrix(m, n) / Math.Max(STR1.Length, STR2.Length))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        ' Reached only after an exception, returning 0.
        Return Nothing
    End Function
    ''' <summary>
    ''' 判断工作表是否为空白表
    ''' </summary>
    ''' <param name="Tb">工作表</param>
    ''' <param name="重置">为空白表时，是否重置单元格A1</param>
    ''' <returns>为空白表且未重置时，返回true</returns>
    Public Function IsSheetBlank(ByRef Tb As Worksheet, Optional ByVal 重置 As Boolean = False) As Boolean
        Dim mb As Boolean = False
        Try
            If Tb Is Nothing Then Return False
            ' A sheet is blank when its used range address matches resource 29028 and the property
            ' of A1 named by resource 10206 reads as Nothing.
            If Tb.UsedRange.Address(, , XlReferenceStyle.xlA1) = CStr(GetResourceString(29028)) Then
                If CallByName(Tb.Cells(1, 1), CStr(GetResourceString(10206)), CallType.Get) Is Nothing Then mb = True
            End If
            If mb Then
                If 重置 Then
                    ' After writing and clearing A1, mb is set to False, so a reset sheet reports
                    ' False to the caller.
                    CallByName(Tb.Cells(1, 1), CStr(GetResourceString(10206)), CallType.Let, GetResourceString(10226))
                    CallByName(Tb.Cells(1, 1), CStr(GetResourceString(10206)), CallType.Let, "")
                    mb = False
                End If
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return mb
    End Function

    ''' <summary>
    ''' 获取所有工作簿名字集合
    ''' </summary>
    ''' <returns></returns>
    Public Function GetWorkbookNames() As List(Of String)
        Dim mm As New List(Of String)
        Try
            ' Workbooks is a 1-based collection.
            Dim workbookscoun As Integer = ExcelApp.Workbooks.Count
            For i As Integer = 1 To workbookscoun
                mm.Add(ExcelApp.Workbooks(i).Name)
            Next
        Catch ex As Exception
            MsgErr()
        End Try
        Return mm
    End Function
    ''' <summary>
    ''' 判断工作簿中是否已经存在指定名称的工作表
    ''' </summary>
    ''' <param name="wb">工作簿</param>
    ''' <param name="sheetName">工作表名</param>
    ''' <returns></returns>
    Public Function HasSheet(ByRef wb As Workbook, ByVal sheetName As String) As Boolean
        Dim mb As Boolean = False
        Try
            If wb IsNot Nothing Then
                Dim eCount As Integer = wb.Sheets.Count
                Dim index As Integer = 1
                Do While index <= eCount
                    ' The comparison is exact and case-sensitive, and the loop stops at the first
                    ' match.
                    If wb.Sheets(index).Name() = sheetName Then mb = True : Exit Do
                    index += 1
                Loop
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return mb
    End Function

    ''' <summary>
    ''' 根据指定的字符拆分字符串并添加到列表中。
    ''' </summary>
    ''' <param name="mainString"></param>
    ''' <param name="splitString"></param>
    ''' <returns></returns>
    Public Function SplitText(ByVal mainString As String, ByVal splitString As String) As String()
        Dim ret As New List(Of String)
        Dim splitStr As String = splitString '拆分字符串
        Dim index As Integer = 0 '索引
        Try
            ' An empty separator yields an empty array.
            If splitStr <> "" Then
                Do
                    '如果已经找不到时，则将最后剩余的加进去，结束循环
                    If Not mainString.Contains(splitStr) Then
                        If mainString <> "" Then ret.Add(mainString)
                        Exit Do
                    End If
                    ' InStr gives the 1-based position, so Left keeps exactly the text before the
                    ' separator.
                    index = InStr(mainString, splitStr, CompareMethod.Binary)
                    ret.Add(Left(mainString, index - 1))
                    ' Right keeps the text after the separator. Example: "a,,b" split on "," gives
                    ' "a", "", "b", while a trailing separator in "a," adds no final empty item.
                    mainString = Right(mainString, Len(mainString) - (index - 1) - Len(splitStr))
                Loop
            End If
        Catch ex As Exception
            MsgErr()
        End Try
        Return ret.ToArray
    End Function
End Module
End Namespace
