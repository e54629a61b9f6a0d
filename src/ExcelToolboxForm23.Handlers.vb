' Event handlers for the form: they toggle radio buttons and input controls, set the window owner
' on load, close the form, raise a cancel flag and show messages. ProcessButtonClick reads the
' fifth radio button, may check it itself, and then enables the KS/JS labels and text boxes only
' when it ends up unchecked. Both load handlers leave the fifth radio checked and _inProgress
' false.
Partial Public Class ExcelToolboxForm23
    Inherits Form

    ''' <summary>
    ''' Cleared on load; while true, ProcessButtonClick skips the second-radio prompt.
    ''' </summary>
    Private _inProgress As Boolean

    Private Sub ProcessButtonClick(ByVal a As Object, ByVal b As EventArgs)

        Try
            Dim n As Boolean = CheckedStateReader.RunSlot(GetFifthRadio(Me), CheckedStateReader.RadioButtonChecked)
            If Not _inProgress AndAlso Not n Then

                ' Only when idle and the fifth radio is unchecked: a checked second radio triggers
                ' the notice, checks the fifth radio and forces n true.
                If CheckedStateReader.RunSlot(GetSecondRadio(Me), CheckedStateReader.RadioButtonChecked) Then
                    MsgBox(ResourceLoader.StringResources.MNqA3mNKj59(328438), MsgBoxStyle.Information, ResourceLoader.StringResources.MNqA3mNKj59(3290))
                    ControlFlagWriter.SetControlState(GetFifthRadio(Me), True, ControlFlagWriter.RadioButtonChecked)
                    n = True
                End If

            End If

            ' Inputs are enabled exactly when n is false, for example with both the fifth and
            ' second radios unchecked.
            ControlFlagWriter.SetControlState(GetLblKsLabel(Me), Not n, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(JsLabel, Not n, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(KsTextBox, Not n, ControlFlagWriter.Enabled)
            ControlFlagWriter.SetControlState(JsTextBox, Not n, ControlFlagWriter.Enabled)

        Catch ex As Exception
            ' An exception here may leave the four enable states partly updated.
            ExcelTools.ExcelHelper.MsgErr()

        End Try

    End Sub

    Private Sub EnableControlOnLoad(ByVal a As Object, ByVal b As EventArgs)
        ControlFlagWriter.SetControlState(GetFifthRadio(Me), True, ControlFlagWriter.RadioButtonChecked)

    End Sub

    Private Sub SyncRadioButtonSelection(ByVal a As Object, ByVal b As EventArgs)

        If CheckedStateReader.RunSlot(RadioButton2, CheckedStateReader.RadioButtonChecked) Then
            Return
        End If

        ' Leaves RadioButton6 checked whenever RadioButton2 is not.
        ControlFlagWriter.SetControlState(RadioButton6, True, ControlFlagWriter.RadioButtonChecked)

    End Sub

    Private Sub SelectDefaultRadio(ByVal a As Object, ByVal b As EventArgs)

        If Not CheckedStateReader.RunSlot(RadioButton2, CheckedStateReader.RadioButtonChecked) Then
            ControlFlagWriter.SetControlState(RadioButton6, True, ControlFlagWriter.RadioButtonChecked)
        End If

    End Sub

    Private Sub PrepareFormOnLoad(ByVal a As Object, ByVal b As EventArgs)
        Dim g As Form = Me
        WindowOwnerHelper.RunSlot(Me, ExcelTools.ExcelHelper.GetOwnerForm(g), WindowOwnerHelper.Owner)
        _inProgress = False

    End Sub

    Private Sub OpenHelpForm(ByVal a As Object, ByVal b As EventArgs)

        ControlBinder.RunSlot(Me, ControlBinder.Close)

    End Sub

    Private Sub RequestCancel(ByVal a As Object, ByVal b As EventArgs)

        ' Only raises the flag; no work is stopped here.
        _cancelRequested = True

    End Sub

    Private Sub ShowLinkInfoMessage(ByVal a As Object, ByVal b As LinkLabelLinkClickedEventArgs)

        MsgBox(ResourceLoader.StringResources.MNqA3mNKj59(328516), MsgBoxStyle.OkOnly)

    End Sub

End Class
