' Wires up the form's events. On load it sets the owner and picks a default radio option from the
' current Excel selection. Closing raises a flag, and two buttons either close the form or show
' help through ExcelHelper. SetControlsEnabled switches the form between idle and busy layouts.
Imports Microsoft.Office.Interop
Imports ExcelTools
Partial Public Class ToolboxForm29
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Set on every close request, whatever its cause; nothing here clears it.
        _isClosing = True
    End Sub
    Private Sub SetControlsEnabled(Optional busy As Boolean = False)
        ' Passing True shows the progress bar and disables Button1 and all three group boxes; the
        ' default False reverses each.
        ProgressBar1.Visible = busy
        Button1.Enabled = Not busy
        GroupBox1.Enabled = Not busy
        GroupBox2.Enabled = Not busy
        GroupBox3.Enabled = Not busy
    End Sub
    Private Sub ShowAbout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the opening setup. Any exception skips the remaining steps, including the reset of
    ''' _isProcessing, and is passed to ExcelHelper.MsgErr.
    ''' </summary>
    Private Sub ProcessSelectedRange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim selectedRange As Excel.Range
        Try
            Me.Owner = ExcelHelper.GetOwnerForm(Me)
            SheetComboBox.SelectedIndex = 0
            '检测选择区域是否有效
            If ExcelHelper.ExcelApp.Workbooks.Count > 0 Then
                If TypeName(ExcelHelper.ExcelApp.Selection) = "" Then
                    selectedRange = CType(ExcelHelper.ExcelApp.Selection, Excel.Range)
                    ' Only a single-cell selection whose late-bound lookup returns Nothing picks
                    ' FormatOptionOne; any other selection falls back to AllRowsRadio.
                    If ExcelHelper.CountRangeCells(selectedRange) = 1 AndAlso CallByName(ExcelHelper.ExcelApp.Selection, "", CallType.Get) Is Nothing Then
                        FormatOptionOne.Checked = True
                    Else
                        AllRowsRadio.Checked = True
                    End If
                Else
                    AllRowsRadio.Checked = True
                End If
            End If
            ' With no workbook open, the selection checks are skipped and neither radio is set
            ' here.
            SheetComboBox.SelectedIndex = 0
            _isProcessing = False
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub HandleExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelHelper.ShowHelp(Me)
    End Sub
End Class
