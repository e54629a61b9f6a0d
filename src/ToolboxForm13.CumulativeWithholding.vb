' Computes cumulative withholding tax in one of two modes, chosen by option buttons.
' RunCalculation first makes sure ExcelHelper has a source folder. It then either applies a
' seven-bracket table of rates and quick deductions to income, less the monthly deduction times
' the months picked in ComYF, or inverts that table to find the gross amount behind an after-tax
' amount. The other handlers close the form or show help or about information through ExcelHelper.
Partial Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Private Sub OnFirstButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnSecondButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Close()
    End Sub

    Private Sub OnThirdButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LWbutton1.Click
        Call ExcelTools.ExcelHelper.ShowAbout(Me)
    End Sub

    Private Sub OnPlaceholderClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnFourthButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LWbutton3.Click
        Me.Close()
    End Sub

    Private Sub OnFifthButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Call ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub RunCalculation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim TaxBase, tRate, tQuick, tTax, AfT, tDeduct, MGap As Decimal
        Dim i As Short
        Dim TT(), tNum(), TaxMount() As Decimal
        Dim sMsg As String
        ' ComYF's zero-based index becomes a count of months, so its first entry means one month.
        Dim MonthCnt As Integer = ComYF.SelectedIndex + 1

        ' If no folder can be loaded, the form closes and a ZCTIP form is shown instead of
        ' calculating.
        If ExcelTools.ExcelHelper.SourceFolder = "" Then
            Call ExcelTools.ExcelHelper.LoadSourceFolder()
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Dim tipForm As New ZCTIP
                tipForm.Show()
                Exit Sub
            End If
        End If

        If ExcelTools.ExcelHelper.SourceFolder <> "" Then
            Try
                If NOption1.Checked Then
                    ' Example: income 100000, deduction 5000 and three months give a base of
                    ' 85000, which falls in the 0.1 bracket, so the tax is 85000 × 0.1 − 2520 =
                    ' 5980.00.
                    TaxBase = Val(NText1.Text) - Val(NJS.Text) * MonthCnt
                    ' A base of zero or less leaves tax, rate and quick deduction at their Decimal
                    ' default of 0.
                    If TaxBase > 0 Then
                        Select Case TaxBase
                            Case Is <= 36000
                                tRate = 0.03 : tQuick = 0
                            Case Is <= 144000
                                tRate = 0.1 : tQuick = 2520
                            Case Is <= 300000
                                tRate = 0.2 : tQuick = 16920
                            Case Is <= 420000
                                tRate = 0.25 : tQuick = 31920
                            Case Is <= 660000
                                tRate = 0.3 : tQuick = 52920
                            Case Is <= 960000
                                tRate = 0.35 : tQuick = 85920
                            Case Is > 960000
                                tRate = 0.45 : tQuick = 181920
                        End Select
                        tTax = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(TaxBase * tRate - tQuick, 2)
                    End If
                    NText2.Text = Format(tTax, "0.00")
                    NText3.Text = Format(tRate, "")
                    NText4.Text = Format(tQuick, "")
                    ' The amount already withheld is rounded to cents and subtracted, which gives
                    ' what is still due.
                    NText7.Text = Format(tTax - ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Round(Val(Nyjgs.Text), 2), "0.00")
                End If

                If NOption3.Checked Then
                    TT = New Decimal(7) {}
                    tNum = New Decimal(7) {}
                    TaxMount = New Decimal(7) {}
                    AfT = Val(NText1.Text)
                    tDeduct = Val(NJS.Text) * MonthCnt
                    TaxMount(1) = 0.03 : TaxMount(2) = 0.1 : TaxMount(3) = 0.2 : TaxMount(4) = 0.25 : TaxMount(5) = 0.3 : TaxMount(6) = 0.35
                    TaxMount(7) = 0.45
                    tNum(1) = 0 : tNum(2) = 2520 : tNum(3) = 16920 : tNum(4) = 31920 : tNum(5) = 52920 : tNum(6) = 85920 : tNum(7) = 181920

                    ' Each candidate solves gross − ((gross − deduction) × rate − quick) =
                    ' after-tax for one bracket. Only slots 1 to 7 are used.
                    For i = 1 To 7
                        TT(i) = (AfT - tDeduct - tNum(i)) / (1 - TaxMount(i)) + tDeduct
                    Next i

                    ' The candidate from the matching bracket is the largest. Example: after-tax
                    ' 20000 and deduction 15000 give 20154.64 for the 0.03 bracket and 17755.56
                    ' for the 0.1 bracket, so 20154.64 is shown.
                    MGap = ExcelTools.ExcelHelper.ExcelApp.WorksheetFunction.Max(TT(1), TT(2), TT(3), TT(4), TT(5), TT(6), TT(7))
                    sMsg = ""
                    If Val(NText1.Text) > 0 Then sMsg = ""
                    ' A result below the deduction is not shown, and the box gets the empty
                    ' message instead.
                    If MGap >= tDeduct Then
                        NText2.Text = Format(MGap, "0.00")
                    Else
                        NText2.Text = sMsg
                    End If
                End If
            Catch ex As Exception
                ' TopMost is cleared while the message box is open and then restored.
                Me.TopMost = False
                MsgBox(ex.Message)
                Me.TopMost = True
            End Try
        End If
    End Sub

End Class
