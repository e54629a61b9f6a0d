' Manages the form's lifecycle and keeps each mode's radio button in step with its own inputs.
' Closing depends on the launcher form that Instance stores, and the launcher's keep-open check
' box decides whether that launcher is shown again or closed. Editing any mode's spin or text box
' selects that mode.
Partial Public Class ToolboxForm36
    Inherits System.Windows.Forms.Form

    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        ' Keeps the launcher form so the closing handler can show it again or close it.
        _launcherForm = Frm
    End Function

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim frm As Form = Me
        ' The owner is taken from the helper at load, given this form.
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(frm)
    End Sub

    Private Sub OnFormClosed(sender As Object, e As EventArgs) Handles MyBase.FormClosed
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    Private Sub OnFormClosing(sender As Object, e As EventArgs) Handles MyBase.FormClosing
        ' Hides this form before the launcher is shown or closed.
        Me.Hide()
        '判断PL窗体是否保持打开
        If _launcherForm.chk_PLnotClosing.Checked Then
            _launcherForm.Show()
        Else
            _launcherForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' A change in either spin box selects mode two, so editing a value also picks its mode.
    ''' </summary>
    Private Sub OnR2Changed(sender As Object, e As EventArgs) Handles ModeTwoFirstSpin.ValueChanged, ModeTwoSecondSpin.ValueChanged
        ModeTwoRadio.Checked = True
    End Sub

    Private Sub OnR4Changed(sender As Object, e As EventArgs) Handles ModeFourFirstSpin.ValueChanged, ModeFourSecondSpin.ValueChanged
        ModeFourRadio.Checked = True
    End Sub

    Private Sub OnR5Changed(sender As Object, e As EventArgs) Handles ModeFiveSpin.ValueChanged, ModeFiveTextBox.TextChanged
        ModeFiveRadio.Checked = True
    End Sub

    Private Sub OnR6Changed(sender As Object, e As EventArgs) Handles ModeSixSpin.ValueChanged, ModeSixTextBox.TextChanged
        ModeSixRadio.Checked = True
    End Sub

    ''' <summary>
    ''' R7 and R8 follow the same rule, but only their text boxes trigger it.
    ''' </summary>
    Private Sub OnR7Changed(sender As Object, e As EventArgs) Handles R7S1.TextChanged
        R7.Checked = True
    End Sub

    Private Sub OnR8Changed(sender As Object, e As EventArgs) Handles R8S1.TextChanged
        R8.Checked = True
    End Sub
End Class
