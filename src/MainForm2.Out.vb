' Out of the build: MainForm2's load and check-box rules read two controls through GetOptionCheck(Me)
' and GetDependentControl(Me), which stand in no file; which of the form's check boxes they return
' the code doesn't tell (README).
Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Does nothing once _initialized is True. Otherwise YL_链接方式 is enabled only when the Slot16
    ''' reading of the GetOptionCheck control is False.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        If _initialized Then Return
        ControlFlagWriter.SetControlState(YL_链接方式, Not CheckedStateReader.Read(GetOptionCheck(Me), CheckedStateReader.Slot16), ControlFlagWriter.Enabled)
        ' When YL_链接方式's own Slot16 reading is False, it is also unchecked, so the test below sees
        ' it unchecked.
        If Not CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Slot16) Then
            ControlFlagWriter.SetControlState(YL_链接方式, False, ControlFlagWriter.Checked)
        End If
        ' When both YL_新增工作表 and YL_链接方式 are checked, YL_清除公式 is disabled and unchecked; in every
        ' other case it is enabled again. Because the test uses And rather than AndAlso, both
        ' reads always run.
        If CheckedStateReader.Read(YL_新增工作表, CheckedStateReader.Checked) And CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Checked) Then
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Checked)
        Else
            ControlFlagWriter.SetControlState(YL_清除公式, True, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(GetDependentControl(Me), True, ControlFlagWriter.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rules again on each check change, unless _initialized is True.
    ''' </summary>
    Private Sub OnCheckChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _initialized Then Return
        If Not CheckedStateReader.Read(YL_链接方式, CheckedStateReader.Slot16) Then
            ControlFlagWriter.SetControlState(GetOptionCheck(Me), False, ControlFlagWriter.Checked)
        End If
        ' Each box's CheckState is compared with CheckState.Checked, so an Indeterminate box
        ' counts as unchecked here.
        If CheckStateReader.Invoke(YL_新增工作表, CheckStateReader.CheckState) = CheckState.Checked And CheckStateReader.Invoke(YL_链接方式, CheckStateReader.CheckState) = CheckState.Checked Then
            ControlFlagWriter.SetControlState(YL_清除公式, False, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(GetDependentControl(Me), False, ControlFlagWriter.Checked)
        Else
            ControlFlagWriter.SetControlState(GetDependentControl(Me), True, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(YL_清除公式, True, ControlFlagWriter.Checked)
        End If
    End Sub

End Class
