Imports Microsoft.Office.Interop
Partial Public Class ToolboxForm26
    Inherits System.Windows.Forms.Form

    '============ 四舍五入小数点
    Private Function ComputeRounded(ByVal AA As Decimal) As Decimal
        Try
            ' 位数 holds the rounding position worked out in the 指定 cases.
            Dim 位数 As Integer = 0
            ' 结果 starts at 0, so a _defaultPrefix or _choiceText that no Case matches returns 0
            ' rather than AA.
            Dim 结果 As Decimal = 0
            Dim xcell As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ' Math.Round rounds midpoints to even, so 2.5 becomes 2; the other branch uses Excel
            ' ROUND, which gives 3.
            If _choiceText = "四舍" Then
                Select Case _defaultPrefix
                    Case "向上"
                        结果 = Math.Round(AA, _decimalPlaces)
                    ' 选项2 rounds to whole multiples of 10^_decimalPlaces: 1234 at 2 gives
                    ' Round(12.34) * 100 = 1200.
                    Case "选项2"
                        结果 = Math.Round(AA / 10 ^ _decimalPlaces, 0) * 10 ^ _decimalPlaces
                    ' 指定 keeps _decimalPlaces + 1 leading digits. For 123456 at 2, the floor of
                    ' Log10 is 5, so 位数 = 3 and the result is 123 * 1000 = 123000. The clamp at 0
                    ' makes small numbers round to whole units instead, so 12.3 gives 12.
                    Case "指定"
                        位数 = CInt(Int(Math.Log10(Math.Abs(AA)))) - _decimalPlaces
                        If 位数 < 0 Then 位数 = 0
                        结果 = Math.Round(AA / 10 ^ 位数, 0) * 10 ^ 位数
                End Select
            Else
                Select Case _defaultPrefix
                    Case "向上"
                        ' Here _choiceText picks the method. Excel ROUND takes halves away from
                        ' zero, and ROUNDUP always rounds away from zero, also for negative
                        ' numbers.
                        Select Case _choiceText
                            Case "五入"
                                结果 = xcell.WorksheetFunction.Round(AA, _decimalPlaces)
                            Case "选项3"
                                结果 = xcell.WorksheetFunction.RoundUp(AA, _decimalPlaces)
                            ' Int floors, so 3.456 at 2 places gives 3.45 and -3.456 gives -3.46.
                            Case "选项4"
                                结果 = Int(AA * 10 ^ _decimalPlaces) / 10 ^ _decimalPlaces
                            ' Fix(2.5 + 0.9) is 3 but Fix(2.05 + 0.9) is 2, so a fraction below
                            ' 0.1 is dropped.
                            Case "技巧"
                                结果 = Fix(AA + 0.9)
                        End Select
                    Case "选项2"
                        Select Case _choiceText
                            Case "五入"
                                结果 = xcell.WorksheetFunction.Round(AA, -_decimalPlaces)
                            Case "选项3"
                                结果 = xcell.WorksheetFunction.RoundUp(AA, -_decimalPlaces)
                            Case "选项4"
                                结果 = Int(AA / 10 ^ _decimalPlaces) * 10 ^ _decimalPlaces
                        End Select
                    Case "指定"
                        Select Case _choiceText
                            Case "五入"
                                位数 = _decimalPlaces - CInt(Int(Math.Log10(Math.Abs(AA))))
                                If 位数 > 0 Then 位数 = 0
                                结果 = xcell.WorksheetFunction.Round(AA, 位数)
                            Case "选项3"
                                位数 = _decimalPlaces - CInt(Int(Math.Log10(Math.Abs(AA))))
                                If 位数 > 0 Then 位数 = 0
                                结果 = xcell.WorksheetFunction.RoundUp(AA, 位数)
                            Case "选项4"
                                位数 = CInt(Int(Math.Log10(Math.Abs(AA)))) - _decimalPlaces
                                If 位数 < 0 Then 位数 = 0
                                结果 = Int(AA / 10 ^ 位数) * 10 ^ 位数
                        End Select
                End Select
            End If
            xcell = Nothing
            Return 结果
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        ' A failure gives the number back unrounded, so the cell keeps its value.
        Return AA
    End Function

    Private Sub OnOpenClicked(sender As Object, e As EventArgs) Handles TS_HELP.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' This acts only while _isInitialized is False: a change selects WidthOption1 and then calls
    ''' 参数.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles FirstNumeric.ValueChanged
        If Not _isInitialized Then
            WidthOption1.Checked = True
            参数()
        End If
    End Sub

    ''' <summary>
    ''' The same rule as the first spinner applies here, for WidthOption2.
    ''' </summary>
    Private Sub OnOptionOneChanged(sender As Object, e As EventArgs) Handles SecondNumeric.ValueChanged
        If Not _isInitialized Then
            WidthOption2.Checked = True
            参数()
        End If
    End Sub

    ''' <summary>
    ''' The same rule applies here, selecting WidthOption3 before 参数 runs.
    ''' </summary>
    Private Sub OnOptionTwoChanged(sender As Object, e As EventArgs) Handles ThirdNumeric.ValueChanged
        If Not _isInitialized Then
            WidthOption3.Checked = True
            参数()
        End If
    End Sub
End Class
