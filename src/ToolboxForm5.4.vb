Partial Public Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    Private Sub OnRunLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Any exception from building the context or either helper call is swallowed, and the host
        ' fallback runs instead without showing an error.
        Try
            Dim jeg As New ToolContext
            FormOwnerSetter(jeg, jeg.dbzhwj)
            ControlBinder(jeg)
        Catch ex As Exception
            InvokeHostAction()
        End Try
    End Sub

    Private Sub GJ_bnewserver_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        skin(Me)
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
        DisposeHandle(Me)
    End Sub

    Private Sub UpdateOptionState(ByVal sender As Object, ByVal e As System.EventArgs)

        ' While _isLocked is set, both option handlers leave control states unchanged.
        If _isLocked = True Then
            Exit Sub
        End If
        ControlFlagWriter(OptionRadio, True)
    End Sub

    Private Sub ValidateAndWarn(ByVal sender As Object, ByVal e As System.EventArgs)

        If _isLocked = True Then
            Exit Sub
        End If

        ' GJ_ZML's flag follows GJ_R7's checked state each time this runs.
        ControlFlagWriter(GJ_ZML, CheckedStateReader(GJ_R7))
    End Sub

    Private Sub GJ_fuzh1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox(GetIndexedObject(58408), MsgBoxStyle.Information, GetIndexedObject(3290))
    End Sub

End Class
