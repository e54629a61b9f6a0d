Partial Public Class MainForm2
    Inherits Form

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles DL_exit.Click
        ' Cancel and exit make the same call, so they behave alike.
        ControlBinder.Invoke(Me, ControlBinder.Slot09)
    End Sub

    Private Sub OnRangeEndChanged(ByVal sender As Object, ByVal e As EventArgs) Handles YL_LastH.ValueChanged
        If _initialized Then Return
        ' Equal values count as out of order: only a start strictly below the end is left alone;
        ' otherwise the end is rewritten from the start and Decimal.One.
        If DecimalComparer.Invoke(SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), DecimalComparer.Target) < 0 Then Return
        InstanceHolder77.Invoke(YL_LastH, ColorHolder.Invoke(SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), Decimal.One, ColorHolder.Red), InstanceHolder77.Instance03)
    End Sub

    Private Sub OnRangeStartChanged(ByVal sender As Object, ByVal e As EventArgs) Handles YL_StartH.ValueChanged
        If _initialized Then Return
        ' Mirror of the end handler: once the end is not above the start, the start is rewritten
        ' from the end and Decimal.One.
        If DecimalComparer.Invoke(SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), DecimalComparer.Target) <= 0 Then
            InstanceHolder77.Invoke(YL_StartH, ColorHolder.Invoke(SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), Decimal.One, ColorHolder.Blue), InstanceHolder77.Instance03)
        End If
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As EventArgs) Handles DlOkButton.Click
        CopySelectedRangeToNewSheet(sender, e)
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles YL_Help.Click, DL_Help.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles YL_Exit.Click
        ControlBinder.Invoke(Me, ControlBinder.Slot09)
    End Sub

End Class
