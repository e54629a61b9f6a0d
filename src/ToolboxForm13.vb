' Windows form that pulls a numeric value from the active cell of the running Excel application
' into one of its input boxes and recalculates, and reconfigures its labels and input fields for
' whichever of three radio options is checked. Both cell-reading handlers stop early when no
' workbook is open, and any error is shown in a message box rather than propagated.
' UpdateControlStates ends by triggering the same calculation handler used by
' ApplyActiveCellValue.
Partial Public Class ToolboxForm13
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents tLWSDE As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ColumnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents RowTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button

    Private Sub HandleExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub ApplyActiveCellValue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton2.Click
        Try
            ' With no workbook open, the handler exits before reading ActiveCell.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            ' The cell value is copied only when it is numeric: an empty cell or text skips
            ' the copy.
            If IsNumeric(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value) Then
                ' The numeric cell value is converted implicitly to text, then the calculation
                ' reruns with this new input.
                NewText1.Text = ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value
                CalculateButtonClick(sender, e)
            End If
        Catch ex As Exception
            ' Errors raised by Excel or by the calculation are only reported, so the form stays
            ' open.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like ApplyActiveCellValue but fills Text1 and calls Calculate instead of
    ''' CalculateButtonClick.
    ''' </summary>
    Private Sub RefreshWorkbookState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then Exit Sub
            If IsNumeric(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value) Then
                Text1.Text = ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Value
                Calculate(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    '### 功能描述 : 参数切换
    Public Sub UpdateControlStates()
        ' The three option checks are separate If blocks, so each checked option's settings are
        ' applied in turn and a later block overwrites texts set by an earlier one.
        If Me.Option1.Checked Then
            Label1.Text = GetIndexedObject(555462)
            ReadScriptLabel(Me).Text = ResourceLoader.StringResources.GetString(555406)
            Label6.Text = GetIndexedObject(559794)
            ' Option1 and Option2 re-show the controls that the Option3 branch hides, so switching
            ' back restores the full layout.
            ReadModeLabel(Me).Visible = True
            ReadTargetTextBox(Me).Visible = True
            ReadSourceLabel(Me).Visible = True
            ReadExtraControl(Me).Visible = True
            ReadScriptTextBox(Me).Text = ResourceLoader.StringResources.GetString(556948)
        End If
        If Me.Option2.Checked Then
            Label1.Text = GetIndexedObject(555462)
            Label2.Text = ResourceLoader.StringResources.GetString(559808)
            ReadTargetLabel(Me).Text = ResourceLoader.StringResources.GetString(555696)
            ReadModeLabel(Me).Visible = True
            Text3.Visible = True
            ReadSourceLabel(Me).Visible = True
            ReadExtraControl(Me).Visible = True
            OffsetBox.Text = GetIndexedObject(11050)
        End If
        ' Only this branch hides controls, leaving two input fields and their labels unavailable
        ' for this option.
        If GetOption3(Me).Checked Then
            Label1.Text = ResourceLoader.StringResources.GetString(559826)
            ReadScriptLabel(Me).Text = ResourceLoader.StringResources.GetString(555406)
            Label6.Text = GetIndexedObject(559840)
            Label4.Visible = False
            ReadTargetTextBox(Me).Visible = False
            Label5.Visible = False
            ReadExtraControl(Me).Visible = False
            ReadScriptTextBox(Me).Text = GetIndexedObject(556948)
        End If
        ' Recalculation runs after the switch only when SourceFolder is not empty, passing the
        ' form itself as sender.
        If ExcelTools.ExcelHelper.SourceFolder <> "" Then
            CalculateButtonClick(Me, New EventArgs())
        End If
    End Sub
End Class
