Partial Public Class MainForm2
    Inherits Form

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Cancel and exit make the same call, so they behave alike.
        ControlBinder.Invoke(Me, ControlBinder.Slot09)
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        ' While _initialized is True, the load, range and check handlers return at once, so values
        ' set then do not trigger the rules below.
        If _initialized Then Return
        ' Link mode takes the opposite of the option check's state before the checks below read
        ' it.
        ControlFlagWriter.SetControlState(YL_链接方式, Not CheckedStateReader.Read(GetOptionCheck(Me), CheckedStateReader.Slot16), ControlFlagWriter.Omicron)
        If Not CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Slot16) Then
            ControlFlagWriter.SetControlState(YL_链接方式, False, ControlFlagWriter.Tau)
        End If
        If CheckedStateReader.Read(YL_新增工作表, CheckedStateReader.Slot03) And CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Slot03) Then
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Omicron)
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Tau)
        Else
            ControlFlagWriter.SetControlState(YL_清除公式, True, ControlFlagWriter.Omicron)
            ControlFlagWriter.SetControlState(GetDependentControl(Me), True, ControlFlagWriter.Tau)
        End If
    End Sub

    Private Sub OnRangeEndChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _initialized Then Return
        ' Equal values count as out of order: only a start strictly below the end is left alone;
        ' otherwise the end is rewritten from the start and Decimal.One.
        If DecimalComparer.Invoke(SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), DecimalComparer.Target) < 0 Then Return
        InstanceHolder77.Invoke(YL_LastH, ColorHolder.Invoke(SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), Decimal.One, ColorHolder.Red), InstanceHolder77.Instance03)
    End Sub

    Private Sub OnRangeStartChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _initialized Then Return
        ' Mirror of the end handler: once the end is not above the start, the start is rewritten
        ' from the end and Decimal.One.
        If DecimalComparer.Invoke(SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), SelfTypedHolder47.Invoke(YL_StartH, SelfTypedHolder47.Slot01), DecimalComparer.Target) <= 0 Then
            InstanceHolder77.Invoke(YL_StartH, ColorHolder.Invoke(SelfTypedHolder47.Invoke(YL_LastH, SelfTypedHolder47.Slot01), Decimal.One, ColorHolder.Blue), InstanceHolder77.Instance03)
        End If
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As EventArgs)
        ExecuteConfirm(Me)
    End Sub

    Private Sub OnCheckChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _initialized Then Return
        If Not CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Slot16) Then
            ControlFlagWriter.SetControlState(GetOptionCheck(Me), False, ControlFlagWriter.Tau)
        End If
        ' Only when both new sheet and link mode are checked are the clear-formulas option and its
        ' dependent control set False; any other combination sets them True.
        If InstanceHolder63.Invoke(YL_新增工作表, InstanceHolder63.Instance) = CheckState.Checked And InstanceHolder63.Invoke(YL_链接方式, InstanceHolder63.Instance) = CheckState.Checked Then
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Omicron)
            ControlFlagWriter.SetControlState(GetDependentControl(Me), False, ControlFlagWriter.Tau)
        Else
            ControlFlagWriter.SetControlState(GetDependentControl(Me), True, ControlFlagWriter.Omicron)
            ControlFlagWriter.SetControlState(YL_清除公式, True, ControlFlagWriter.Tau)
        End If
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs)
        ControlBinder.Invoke(Me, ControlBinder.Slot09)
    End Sub

End Class
