' Event handlers for the dialog's buttons and its two numeric range fields. The button handlers
' pass work to shared helpers or to CopySelectedRangeToNewSheet. The two ValueChanged handlers
' react to each other's field so that the last value stays strictly above the start value.
Partial Public Class MainForm2
    Inherits Form

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles DL_exit.Click
        ControlBinder.Invoke(Me, ControlBinder.Close)
    End Sub

    Private Sub OnRangeEndChanged(ByVal sender As Object, ByVal e As EventArgs) Handles YL_LastH.ValueChanged
        ' Both range handlers do nothing while _initialized is True.
        If _initialized Then Return
        ' Only a negative comparison of start against last leaves the fields alone. Otherwise last
        ' becomes start plus one, so start 5 and last 3 give last 6.
        If DecimalComparer.Invoke(NumericValueReader.Invoke(YL_StartH, NumericValueReader.Value), NumericValueReader.Invoke(YL_LastH, NumericValueReader.Value), DecimalComparer.Compare) < 0 Then Return
        ValueWriter.Invoke(YL_LastH, DecimalArithmetic.Invoke(NumericValueReader.Invoke(YL_StartH, NumericValueReader.Value), Decimal.One, DecimalArithmetic.Add), ValueWriter.Value)
    End Sub

    Private Sub OnRangeStartChanged(ByVal sender As Object, ByVal e As EventArgs) Handles YL_StartH.ValueChanged
        If _initialized Then Return
        ' Ties also trigger the write here, so start 4 and last 4 give start 3.
        If DecimalComparer.Invoke(NumericValueReader.Invoke(YL_LastH, NumericValueReader.Value), NumericValueReader.Invoke(YL_StartH, NumericValueReader.Value), DecimalComparer.Compare) <= 0 Then
            ValueWriter.Invoke(YL_StartH, DecimalArithmetic.Invoke(NumericValueReader.Invoke(YL_LastH, NumericValueReader.Value), Decimal.One, DecimalArithmetic.Subtract), ValueWriter.Value)
        End If
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As EventArgs) Handles DlOkButton.Click
        CopySelectedRangeToNewSheet(sender, e)
    End Sub

    ''' <summary>
    ''' One handler serves both help buttons.
    ''' </summary>
    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles YL_Help.Click, DL_Help.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles YL_Exit.Click
        ControlBinder.Invoke(Me, ControlBinder.Close)
    End Sub

End Class
