Imports ExcelTools

Partial Public Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the amount every mode of Calculate reads: the pre-tax sum for Option1 and Option2, and
    ''' the after-tax sum for Option3.
    ''' </summary>
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Selects the reverse mode in Calculate, and its CheckedChanged event also runs
    ''' UpdateControlStates through CloseForm.
    ''' </summary>
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Text is turned into numbers by implicit conversion or CDbl, so unlike Val, a blank or
    ''' non-numeric box throws, and the Catch at the end reports it through MsgErr.
    ''' </summary>
    Private Sub Calculate(ByVal a As Object, ByVal b As System.EventArgs) Handles Button2.Click
        ' The source folder gets one load attempt. If it is still empty, the form closes and ZCTIP
        ' is shown modally, so this handler returns only after ZCTIP closes.
        If ExcelHelper.SourceFolder = "" Then
            ExcelTools.ExcelHelper.LoadSourceFolder()
            If ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Dim RChart As New ZCTIP
                RChart.ShowDialog()
                Exit Sub
            End If
        End If
        If ExcelHelper.SourceFolder = "" Then Exit Sub

        Dim 速算 As Decimal
        Dim 月均 As Decimal
        Dim 累计 As Decimal
        Dim 税率 As Decimal
        Dim 应纳税额 As Decimal
        Dim 个人所得 As Decimal
        Dim jsz As Decimal
        Dim i As Int16
        Dim jsl As Decimal
        Try
            ' Each mode has its own If rather than ElseIf. All three radios sit on TabPage4, so
            ' normally only one is checked and only one block writes.
            If Me.Option1.Checked = True Then
                累计 = Me.Text1.Text - ReadScriptTextBox(Me).Text
                ' When the result is zero or negative, the tax, rate and deduction all stay 0 and
                ' are shown as 0.
                If 累计 > 0 Then
                    ' The brackets apply to the amount left after the subtraction. Upper bounds
                    ' are inclusive, and each quick deduction makes rate × amount − deduction
                    ' equal to taxing each band at its own rate. For example, 10000 falls in the
                    ' 10% band, so the tax is 1000 − 210 = 790.
                    Select Case 累计
                        Case Is <= 3000
                            税率 = 0.03
                            速算 = 0
                        ' Bands join without a jump: 3000 at 3% is 90, and 3000 at 10% less 210 is
                        ' also 90.
                        Case Is <= 12000
                            税率 = 0.1
                            速算 = 210
                        Case Is <= 25000
                            税率 = 0.2
                            速算 = 1410
                        Case Is <= 35000
                            税率 = 0.25
                            速算 = 2660
                        Case Is <= 55000
                            税率 = 0.3
                            速算 = 4410
                        Case Is <= 80000
                            税率 = 0.35
                            速算 = 7160
                        ' This last case takes every amount above 80000, so any positive amount
                        ' sets both the rate and the deduction.
                        Case Is > 80000
                            税率 = 0.45
                            速算 = 15160
                    End Select
                    应纳税额 = ExcelHelper.ExcelApp.WorksheetFunction.Round(累计 * 税率 - 速算, 2)
                End If
                Me.Text2.Text = 应纳税额 & ResourceStrings.StringTable.GetString(11434)
                ' The rate is written as a fraction such as 0.1 with the fetched suffix, not as a
                ' percentage.
                Me.Text3.Text = 税率 & CStr(GetIndexedObject(559854))
                ' ReadResultTextBox returns Text4, the same box that Option2 fills directly.
                ReadResultTextBox(Me).Text = 速算 & CStr(GetIndexedObject(16266))
            End If

            ' Example: 24000 with offset 0 gives 2000 a month, which is 3% with no deduction, so
            ' the tax is 720. OffsetBox is the control that ReadScriptTextBox returns.
            If Me.Option2.Checked = True Then
                累计 = Me.Text1.Text - Me.OffsetBox.Text
                月均 = 累计 / 12
                If 月均 > 0 Then
                    Select Case 月均
                        Case Is <= 3000
                            税率 = 0.03
                            速算 = 0
                        Case Is <= 12000
                            税率 = 0.1
                            速算 = 210
                        Case Is <= 25000
                            税率 = 0.2
                            速算 = 1410
                        Case Is <= 35000
                            税率 = 0.25
                            速算 = 2660
                        Case Is <= 55000
                            税率 = 0.3
                            速算 = 4410
                        Case Is <= 80000
                            税率 = 0.35
                            速算 = 7160
                        Case Is > 80000
                            税率 = 0.45
                            速算 = 15160
                    End Select
                    应纳税额 = ExcelHelper.ExcelApp.WorksheetFunction.Round(累计 * 税率 - 速算, 2)
                End If
                Me.Text2.Text = 应纳税额 & ResourceStrings.StringTable.GetString(11434)
                Me.Text3.Text = 税率 & CStr(GetIndexedObject(559854))
                Me.Text4.Text = 速算 & ResourceStrings.StringTable.GetString(16266)
            End If

            ' The brackets are indexed 1 to 7, in the same order as the Select Case tables above.
            Dim skl(7) As Decimal
            Dim kcl(7) As Decimal
            Dim sl(7) As Decimal
            ' Here Text1 is the after-tax amount, and the offset box gives jsz.
            If Me.Option3.Checked = True Then
                个人所得 = CDbl(Me.Text1.Text)
                jsz = CDbl(ReadScriptTextBox(Me).Text)
                sl(1) = 0.03
                sl(2) = 0.1
                sl(3) = 0.2
                sl(4) = 0.25
                sl(5) = 0.3
                sl(6) = 0.35
                sl(7) = 0.45
                kcl(1) = 0
                kcl(2) = 210
                kcl(3) = 1410
                kcl(4) = 2660
                kcl(5) = 4410
                kcl(6) = 7160
                kcl(7) = 15160
                For i = 1 To 7
                    ' This solves net = gross − tax for each bracket. For example, with net 10000
                    ' and jsz 5000, bracket 2 gives (10000 − 5000 − 210) / 0.9 + 5000 = 10322.22.
                    skl(i) = (个人所得 - jsz - kcl(i)) / (1 - sl(i)) + jsz
                Next
                ' No bracket's line exceeds the real tax, so no candidate exceeds the real gross
                ' and the largest one is the answer.
                jsl = ExcelHelper.ExcelApp.WorksheetFunction.Max(skl(1), skl(2), skl(3), skl(4), skl(5), skl(6), skl(7))
                ' When the net amount is below jsz, every candidate is too. Net 4000 with jsz 5000
                ' gives at most (4000 − 5000) / 0.97 + 5000 = 3969.07, so the message is shown.
                If jsl >= jsz Then
                    ' Max returns a Double, and the value is shown unrounded, unlike the two-place
                    ' rounding in the other modes.
                    Me.Text2.Text = jsl & ResourceStrings.StringTable.GetString(11434)
                Else
                    ' ReadSourceTextBox returns Text2, so the message appears where the result
                    ' would.
                    ReadSourceTextBox(Me).Text = CStr(GetIndexedObject(559866))
                End If
            End If
        Catch ex As Exception
            Me.TopMost = False
            ExcelTools.ExcelHelper.MsgErr()
            Me.TopMost = True
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the radio losing its check and on the one gaining it, so newTZ runs
    ''' twice per switch.
    ''' </summary>
    Private Sub ResetInputs(ByVal a As Object, ByVal b As System.EventArgs) Handles NewOption1.CheckedChanged, NewOption2.CheckedChanged, NewOption3.CheckedChanged
        newTZ()
    End Sub

    ''' <summary>
    ''' Only UpdateControlStates is called, and like ResetInputs it runs twice each time the
    ''' selection moves.
    ''' </summary>
    Private Sub CloseForm(ByVal a As Object, ByVal b As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged, Option3.CheckedChanged
        UpdateControlStates()
    End Sub

End Class
