' Computes personal income tax in one of three ways, chosen by the checked option button: monthly
' tax on income above a deduction, a one-off bonus taxed at the bracket of its monthly average, or
' recovering pre-tax pay from after-tax pay. Each mode reads the amount from NewText1 and the
' deduction from NewJS and uses the same seven-bracket table of rates and quick deductions.
' Rounding and maximum come from Excel worksheet functions through
' ExcelTools.ExcelHelper.ExcelApp. Any parse or calculation failure goes to the Catch block, which
' reports it through MsgErr.
Partial Public Class ToolboxForm13
    Inherits Form

    Private Sub CalculateButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton1.Click
        ' These Decimals start at zero, so a non-positive taxable amount shows tax, rate and
        ' deduction as 0.
        Dim yingna As Decimal, shuilv As Decimal, kouchu As Decimal, shuie As Decimal, pingjun As Decimal '应纳税所得额、税率、速算扣除数、税额、平均月收入
        Dim shuihou As Decimal, qizheng As Decimal, shengchengliang As Short, jieguo As Decimal
        Try
            If Me.NewOption1.Checked = True Then
                ' Non-numeric text makes CDbl throw. Example: 8000 - 3500 = 4500 falls in the <=
                ' 4500 bracket, giving 4500 * 0.1 - 105 = 345.
                yingna = CDbl(Me.NewText1.Text) - CDbl(Me.NewJS.Text)
                If yingna > 0 Then
                    Select Case yingna
                        Case Is <= 1500
                            shuilv = 0.03
                            kouchu = 0
                        Case Is <= 4500
                            shuilv = 0.1
                            kouchu = 105
                        Case Is <= 9000
                            shuilv = 0.2
                            kouchu = 555
                        Case Is <= 35000
                            shuilv = 0.25
                            kouchu = 1005
                        Case Is <= 55000
                            shuilv = 0.3
                            kouchu = 2755
                        Case Is <= 80000
                            shuilv = 0.35
                            kouchu = 5505
                        Case Is > 80000
                            shuilv = 0.45
                            kouchu = 13505
                    End Select
                    ' Tax is rate times taxable amount minus the quick deduction, rounded to 2
                    ' decimals.
                    shuie = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(yingna * shuilv - kouchu, 2)
                End If
                Me.NewText2.Text = Format(shuie, "")
                Me.NewText3.Text = Format(shuilv, "")
                Me.NewText4.Text = Format(kouchu, "")
            End If

            '全年一次性奖金个人所得税
            If Me.NewOption2.Checked = True Then
                yingna = CDbl(Me.NewText1.Text) - CDbl(Me.NewJS.Text)
                ' The bracket is picked by the monthly average, but the rate applies to the whole
                ' amount. Example: 24000 averages 2000, giving 24000 * 0.1 - 105 = 2295.
                pingjun = yingna / 12
                If pingjun > 0 Then
                    Select Case pingjun
                        Case Is <= 1500
                            shuilv = 0.03
                            kouchu = 0
                        Case Is <= 4500
                            shuilv = 0.1
                            kouchu = 105
                        Case Is <= 9000
                            shuilv = 0.2
                            kouchu = 555
                        Case Is <= 35000
                            shuilv = 0.25
                            kouchu = 1005
                        Case Is <= 55000
                            shuilv = 0.3
                            kouchu = 2755
                        Case Is <= 80000
                            shuilv = 0.35
                            kouchu = 5505
                        Case Is > 80000
                            shuilv = 0.45
                            kouchu = 13505
                    End Select
                    shuie = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(yingna * shuilv - kouchu, 2)
                End If
                Me.NewText2.Text = Format(shuie, "")
                Me.NewText3.Text = Format(shuilv, "")
                Me.NewText4.Text = Format(kouchu, "")
            End If

            ' Index 0 of each array is unused, and brackets run from 1 to 7.
            Dim shuiqian(7) As Decimal, sds(7) As Decimal, xishu(7) As Decimal
            If Me.NewOption3.Checked = True Then
                shuihou = CDbl(Me.NewText1.Text)
                qizheng = CDbl(Me.NewJS.Text)
                xishu(1) = 0.03
                xishu(2) = 0.1
                xishu(3) = 0.2
                xishu(4) = 0.25
                xishu(5) = 0.3
                xishu(6) = 0.35
                xishu(7) = 0.45
                sds(1) = 0
                sds(2) = 105
                sds(3) = 555
                sds(4) = 1005
                sds(5) = 2755
                sds(6) = 5505
                sds(7) = 13505
                For shengchengliang = 1 To 7 Step 1
                    ' Inverts the tax formula for each bracket as if it applied. Example:
                    ' after-tax 8000 with deduction 3500 gives (4500 - 555) / 0.8 + 3500 = 8431.25
                    ' in bracket 3.
                    shuiqian(shengchengliang) = (shuihou - qizheng - sds(shengchengliang)) / (1 - xishu(shengchengliang)) + qizheng
                Next shengchengliang
                ' The largest candidate is taken. In the example, 8431.25 beats bracket 2's
                ' 8383.33, and taxing 8431.25 gives back exactly 8000.
                jieguo = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Max(shuiqian(1), shuiqian(2), shuiqian(3), shuiqian(4), shuiqian(5), shuiqian(6), shuiqian(7))
                ' An after-tax amount below the deduction makes every candidate smaller than
                ' qizheng, so the field is left blank.
                If jieguo >= qizheng Then
                    Me.NewText2.Text = Format(jieguo, "")
                Else
                    Me.NewText2.Text = ""
                End If
            End If
        Catch ex As Exception
            ' The form drops TopMost while the error message shows, then is set topmost again.
            Me.TopMost = False
            ExcelTools.ExcelHelper.MsgErr()
            Me.TopMost = True
        End Try
    End Sub
End Class
