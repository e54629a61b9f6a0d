' Helpers that turn Excel ranges, file names and window handles into text and back.
' GetRangeAddressText and GetRangeFromAddress are inverses over comma-separated A1 addresses. The
' file-name helpers scan strings from the end to find the last separator. The helpers share one
' convention: on failure they show the exception message and return an empty string or Nothing
' rather than rethrowing.
Imports EXCEL必备工具箱
Namespace Global.ExcelTools
Partial Module ExcelHelper

    Private Function GetWindowClassName(ByVal xlsHwnd As Integer) As String
        ' A 256-space buffer is filled by GetClassName, and the length it returns is used to cut
        ' off the unused padding.
        GetWindowClassName = Space(256)
        Dim length As Long = GetClassName(xlsHwnd, GetWindowClassName, 256)
        Return Left(GetWindowClassName, CInt(length))
    End Function

    Public Function ReadSetting(ByVal key As String) As String
        ' A missing key yields the empty default instead of an error.
        Return GetSetting(CStr(GetAppName()), CStr(GetResourceString(570790)), key, "")
    End Function

    Public Sub WriteSetting(ByVal key As String, ByVal value As String)
        SaveSetting(CStr(AppConfig.MyContext.Computer), CStr(GetResourceString(570790)), key, value)
    End Sub

    '获取指定单元格的批注文本
    Public Function GetComments(ByRef 单元格 As Microsoft.Office.Interop.Excel.Range) As String
        ' A cell without a comment makes the Comment access throw, so the Catch turns that case
        ' into an empty string.
        Try
            GetComments = 单元格.Comment.Text()
        Catch
            GetComments = ""
        End Try
    End Function

    '获取指定区域的地址（不带$符号，如A1）
    Public Function GetRangeAddressText(ByVal Areas As Microsoft.Office.Interop.Excel.Range) As String
        GetRangeAddressText = ""
        If Areas Is Nothing Then Return ""
        Try
            Dim shtAddress As String = ""
            For i As Integer = 1 To Areas.Areas.Count
                shtAddress &= Areas.Areas(i).Address(False, False, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ","
            Next
            GetRangeAddressText = Left(shtAddress, Len(shtAddress) - 1)
        Catch ex As Exception
            GetRangeAddressText = ""
            MsgBox(ex.Message)
        End Try
    End Function

    '获取指定工作表的单元格区域：GetRangeFromAddress(工作表,区域)，例如：GetRangeFromAddress(工作表,"A1")，或GetRangeFromAddress(工作表,"A1:E3,G5")
    Public Function GetRangeFromAddress(ByVal pubWorkSht As Microsoft.Office.Interop.Excel.Worksheet, ByVal pubRangStr As String) As Microsoft.Office.Interop.Excel.Range
        Dim pubRangeTemp As Microsoft.Office.Interop.Excel.Range
        Dim strCellRangTemp As String

        Try
            If Trim(pubRangStr) <> "" Then
                ' The appended comma ensures every piece ends in a comma. For "A1:E3,G5", the
                ' first pass takes "A1:E3", the loop unions "G5", and the remainder becomes empty.
                strCellRangTemp = pubRangStr & ","
                pubRangeTemp = pubWorkSht.Range(Left(strCellRangTemp, InStr(strCellRangTemp, ",") - 1))
                strCellRangTemp = Right(strCellRangTemp, Len(strCellRangTemp) - InStr(strCellRangTemp, ","))
                Do While Len(strCellRangTemp) > 0
                    pubRangeTemp = ExcelApp.Union(pubRangeTemp, pubWorkSht.Range(Left(strCellRangTemp, InStr(strCellRangTemp, ",") - 1)))
                    strCellRangTemp = Right(strCellRangTemp, Len(strCellRangTemp) - InStr(strCellRangTemp, ","))
                Loop
                GetRangeFromAddress = pubRangeTemp
            Else
                GetRangeFromAddress = Nothing
            End If
        Catch ex As Exception
            GetRangeFromAddress = Nothing
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function ChangeKZM(ByVal FileName As String, ByVal 转换后扩展名 As String) As String
        Try
            Dim 第一段 As String = ""
            Dim 扩展名 As String

            扩展名 = 转换后扩展名
            ' A leading dot is dropped so that ".xlsx" and "xlsx" give the same result.
            If Left(扩展名, 1) = "." Then
                扩展名 = Right(扩展名, Len(扩展名) - 1)
            End If
            ' Only the last dot counts, so "a.b.txt" with "xlsx" gives "a.b.xlsx".
            For i As Integer = Len(FileName) To 1 Step -1
                If Mid(FileName, i, 1) = "." Then
                    第一段 = Left(FileName, i - 1)
                    Exit For
                End If
            Next
            ' If no dot is found, or the only dot is the first character, the whole name is kept
            ' and the extension is appended.
            If 第一段 = "" Then
                第一段 = FileName
            End If
            ChangeKZM = 第一段 & "." & 扩展名
        Catch ex As Exception
            ChangeKZM = ""
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function GetDirectoryPath(ByVal FileName As String) As String
        GetDirectoryPath = ""
        Try
            If Len(FileName) = 0 Or InStr(FileName, CStr(GetResourceString(17706))) = 0 Then Exit Function
            ' The result runs up to and including the last separator character. A name with no
            ' separator returns "".
            For i As Integer = Len(FileName) To 1 Step -1
                If Mid(FileName, i, 1) = CStr(GetResourceString(17706)) Then
                    GetDirectoryPath = Left(FileName, i)
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Module
End Namespace
