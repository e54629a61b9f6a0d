' Totals a text by reading it one character at a time, asking ResolveCommandText whether each
' character is a unit and what text it maps to. Non-unit text builds up a pending number. Each
' unit multiplies the pending number into the running total. Two particular unit characters
' instead rescale the whole total so far.
Partial Public Class ToolboxForm29
    Inherits System.Windows.Forms.Form

    Private Function SumNumbersInText(ByVal 表达式 As String) As String
        Dim 字符 As String = Nothing, 倍数 As String = Nothing
        Dim 尾段 As Double
        Dim 是单位 As Boolean
        Dim 长度 As Integer, 位置 As Integer
        Dim 数字 As String = Nothing
        Dim 上段 As Double
        Dim 结果 As Double = 0
        Try
            长度 = Len(表达式)
            ' Empty input returns "0" without resolving anything.
            If 长度 = 0 Then
                Return CStr(0)
            End If
            数字 = ""
            For 位置 = 1 To 长度
                字符 = Mid(表达式, 位置, 1)
                倍数 = ResolveCommandText(字符, 是单位)
                If Not 是单位 Then
                    数字 = 数字 & 倍数
                    ' Pending digits are added only at the last character, so a trailing number
                    ' still counts.
                    If 位置 = 长度 Then
                        结果 += Val(数字)
                    End If
                ElseIf 字符 = ResourceLoader.StringResources.GetString(29476) Or 字符 = ResourceLoader.StringResources.GetString(29464) Then
                    ' E.g. total 5, pending "2", multiplier "100" gives (5+2)*100 = 700, saved in
                    ' 上段 for the other special unit.
                    If 字符 = ResourceLoader.StringResources.GetString(29476) Then
                        结果 = (结果 + Val(数字)) * Val(倍数)
                        上段 = 结果
                    Else
                        尾段 = Val(Strings.Right(CStr(结果 + Val(数字)), 8))
                        结果 = 上段 + 尾段 * Val(倍数)
                    End If
                    数字 = ""
                Else
                    ' A unit with no digits before it takes resource 11056 as its count.
                    If 数字 = "" Then
                        数字 = ResourceLoader.StringResources.GetString(11056)
                    End If
                    结果 += Val(数字) * Val(倍数)
                    数字 = ""
                End If
            Next
        Catch ex As Exception
            ' On any error a message is shown and the partial total is still returned.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return CStr(结果)
    End Function
End Class
