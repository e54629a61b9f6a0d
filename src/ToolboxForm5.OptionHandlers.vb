' Event handlers for the form: the two option handlers do nothing while the shared _isLocked field
' is True, and otherwise write the Enabled flag of one control through ControlFlagWriter.Invoke.
Partial Public Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
        DisposeObject(Me)
    End Sub

    Private Sub UpdateOptionState(ByVal sender As Object, ByVal e As System.EventArgs)

        ' While locked, both option handlers leave every control unchanged.
        If _isLocked = True Then
            Exit Sub
        End If
        ' OptionRadio always gets True, whatever the sender.
        ControlFlagWriter.Invoke(OptionRadio, True, ControlFlagWriter.Enabled)
    End Sub

    Private Sub ValidateAndWarn(ByVal sender As Object, ByVal e As System.EventArgs)

        If _isLocked = True Then
            Exit Sub
        End If

        ' GJ_ZML's Enabled flag is set to the checked state read from GJ_R7.
        ControlFlagWriter.Invoke(GJ_ZML, CheckedStateReader.Invoke(GJ_R7, CheckedStateReader.RadioButtonChecked), ControlFlagWriter.Enabled)
    End Sub

    Private Sub GJ_fuzh1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Both the message text and the caption come from GetIndexedItem.
        MsgBox(GetIndexedItem(58408), MsgBoxStyle.Information, GetIndexedItem(3290))
    End Sub

End Class
