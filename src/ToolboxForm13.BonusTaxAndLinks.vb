' Event handlers for a toolbox form that works against the Excel instance held by ExcelHelper. The
' bonus-tax button averages the entered bonus over 12 months, uses that average to pick a rate and
' quick deduction from a fixed bracket table, and shows the rounded tax, rate and deduction. The
' QN read-cell button feeds a numeric active cell into that same calculation. The N controls
' (combo box, option buttons, Enter key and read-cell button) all lead into RunCalculation, with
' the combo box and option handlers skipped while _initializing is set. The other buttons close
' the form, show help or about panels, or switch to another form.
Imports ExcelTools

Partial Public Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads QNtext1, computes the tax and writes the result, rate and deduction to QNText2 to
    ''' QNText4; LoadActiveCell also calls it directly.
    ''' </summary>
    Private Sub CalculateClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        Dim 税率 As Decimal
        Dim 应纳税额 As Decimal
        Dim 计税额 As Decimal
        Dim 速算扣除数 As Decimal

        ' The source folder must be loaded before calculating; if loading still leaves it empty,
        ' the form closes and ZCTIP is shown modally instead.
        If ExcelHelper.SourceFolder = "" Then
            Call ExcelHelper.LoadSourceFolder()
            If ExcelHelper.SourceFolder = "" Then
                Me.Close()
                Call New ZCTIP().ShowDialog()
                Exit Sub
            End If
        End If
        If ExcelHelper.SourceFolder = "" Then Exit Sub

        Try
            ' Val reads only a leading number, so text that does not start with a number yields 0.
            Dim 奖金 As Decimal = Val(Me.QNtext1.Text)
            Dim 月均额 As Decimal = 奖金 / 12
            ' A zero or negative bonus skips the table, so tax, rate and deduction keep their
            ' default 0 and are shown as zeros.
            If 月均额 > 0 Then
                计税额 = 月均额
                ' The bracket is chosen from the monthly average, but the rate applies to the
                ' whole bonus: 60000 gives an average of 5000, so the rate is 10% with deduction
                ' 210, and the tax is 6000 - 210 = 5790.
                If 计税额 <= 3000 Then
                    税率 = 0.03D
                    速算扣除数 = 0
                ElseIf 计税额 <= 12000 Then
                    税率 = 0.1D
                    速算扣除数 = 210
                ElseIf 计税额 <= 25000 Then
                    税率 = 0.2D
                    速算扣除数 = 1410
                ElseIf 计税额 <= 35000 Then
                    税率 = 0.25D
                    速算扣除数 = 2660
                ElseIf 计税额 <= 55000 Then
                    税率 = 0.3D
                    速算扣除数 = 4410
                ElseIf 计税额 <= 80000 Then
                    税率 = 0.35D
                    速算扣除数 = 7160
                ElseIf 计税额 > 80000 Then
                    税率 = 0.45D
                    速算扣除数 = 15160
                End If
                应纳税额 = ExcelHelper.ExcelApp.WorksheetFunction.Round(奖金 * 税率 - 速算扣除数, 2)
            End If
            Me.QNText2.Text = Format(应纳税额, "")
            Me.QNText3.Text = Format(税率, "")
            Me.QNText4.Text = Format(速算扣除数, "")
        Catch ex As Exception
            ' TopMost is cleared while the message box is open so it can appear above this form,
            ' then set again.
            Me.TopMost = False
            MsgBox(ex.Message)
            Me.TopMost = True
        End Try
    End Sub

    Private Sub PlaceholderClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub PlaceholderChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub ShowInfoLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("以廣告的介面為中心，以財務及廣告的群組、計劃、關鍵字為基礎，把廣告的投入和結果密切緊扣，以區別市場、行業及客戶的分類，透過個別診斷、優劣分析、多層次分析、趨勢流程、成效分析、進展差異及策略優化等核心方法，讓人容易找到廣告中表現最佳及表現最差的部份，以追蹤廣告世界的脈搏，若要像專業人士般，發現你的廣告帳戶近期表現波動，却又聚焦我們賬戶報告中的獨特洞察功能：廣告帳戶統計數據。當你開始從你廣告帳戶中的成效差異 開始，獨特洞察功能會很快把相同的詳細介面繪畫成一組組不一樣的排列組合，以突出尚未發掘的優劣分析、多層次分析、趨勢流程、成效分析、進展差異及策略優化等機會！", MsgBoxStyle.Information, "資訊")
    End Sub

    Private Sub LoadActiveCell(ByVal sender As Object, ByVal e As EventArgs) Handles QNButton2.Click
        Try
            ' With no workbook open there is no active cell to read, so nothing happens.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ' Only a numeric active cell is copied; other values leave the input and results as
            ' they are.
            If IsNumeric(ExcelHelper.ExcelApp.ActiveCell.Value) Then
                Me.QNtext1.Text = CStr(ExcelHelper.ExcelApp.ActiveCell.Value)
                Call CalculateClick(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OpenPanelClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button14.Click
        ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub CloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        Me.Close()
    End Sub

    Private Sub ReadSelectionOnActivate(ByVal sender As Object, ByVal e As EventArgs) Handles NButton2.Click
        Try
            If ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then
                If IsNumeric(ExcelHelper.ExcelApp.ActiveCell.Value) Then
                    Me.NText1.Text = CStr(ExcelHelper.ExcelApp.ActiveCell.Value)
                    Call RunCalculation(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ForwardBaseClick(ByVal sender As Object, ByVal e As EventArgs) Handles comYF.SelectedIndexChanged
        ' Skips recalculation while _initializing is set, so selection changes made before the
        ' form is ready do not trigger a calculation.
        If _initializing Then Exit Sub
        Call RunCalculation(Me, e)
    End Sub

    Private Sub InputKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles NText1.KeyPress, NJS.KeyPress, Nyjgs.KeyPress
        ' Pressing Enter in any of the three inputs recalculates, without needing a button.
        If e.KeyChar = Chr(13) Then Call RunCalculation(Me, e)
    End Sub

    Private Sub UpdateControlStates(ByVal sender As Object, ByVal e As EventArgs) Handles NOption1.CheckedChanged, NOption3.CheckedChanged
        If _initializing Then Exit Sub
        ' NOption1 shows the extra label and input pairs and NOption3 hides them; each also clears
        ' NLabel1 and NLabel6 and moves NText2 in the tab order.
        If Me.NOption1.Checked Then
            Me.NLabel1.Text = ""
            Me.NLabel6.Text = ""
            Me.NLabel4.Visible = True
            Me.NText3.Visible = True
            Me.NLabel5.Visible = True
            Me.NText4.Visible = True
            Me.NLabel49.Visible = True
            Me.Nyjgs.Visible = True
            Me.NLabel7.Visible = True
            Me.NText7.Visible = True
            Me.NText2.TabIndex = 100
        End If
        If Me.NOption3.Checked Then
            Me.NLabel1.Text = ""
            Me.NLabel6.Text = ""
            Me.NLabel4.Visible = False
            Me.NText3.Visible = False
            Me.NLabel5.Visible = False
            Me.NText4.Visible = False
            Me.NLabel49.Visible = False
            Me.Nyjgs.Visible = False
            Me.NLabel7.Visible = False
            Me.NText7.Visible = False
            Me.NText2.TabIndex = 200
        End If
        ' Recalculates after each option change so the results match the chosen mode.
        Call RunCalculation(Me, e)
    End Sub

    Private Sub CancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub ProcessTargetClick(ByVal sender As Object, ByVal e As EventArgs) Handles QNButton3.Click
        ExcelHelper.ShowAbout(Me)
    End Sub

    Private Sub SwitchFormClick(ByVal sender As Object, ByVal e As EventArgs) Handles LWbutton2.Click
        ' When GetKeyState reports a negative value for this key, a MessageDialog tagged with a
        ' value read from the sender opens in place of ExcelToolboxForm16.
        If ExcelHelper.GetKeyState(17) < 0 Then
            Dim 提示窗 As New MessageDialog
            提示窗.Tag = CallByName(sender, "", CallType.Get)
            提示窗.Show()
            Me.Close()
        Else
            Me.Close()
            Call New ExcelToolboxForm16().Show()
        End If
    End Sub

End Class
