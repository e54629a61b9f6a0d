' Event handlers for a form: each scroll handler copies its scrollbar's current value into a
' paired text box, showing the form assigns it an owner from a helper, loading via OnFormLoad2
' closes it at once, and a toggle switches the controls between an editable state and a busy
' state.
Partial Public Class ToolboxForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True once closing starts and never reset in this class.
    ''' </summary>
    Private _isClosing As Boolean

    Public WithEvents _cQCYY As System.Windows.Forms.CheckBox

    Private Sub OnFormLoad2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OnStartValueScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        ' sender is read late-bound as Object, so its Value is fetched at run time and implicitly
        ' converted to text.
        FirstInputBox.Text = sender.Value
    End Sub

    Private Sub OnFirstTextScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        FirstTextBox.Text = sender.Value
    End Sub

    Private Sub OnEndValueScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        EndValueBox.Text = sender.Value
    End Sub

    Private Sub OnSecondTextScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        SecondTextBox.Text = sender.Value
    End Sub

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub SetControlsEnabled(Optional ByVal Flag As Boolean = False)

        ' Flag True means busy: the containers and both buttons lock, the progress bar shows, and
        ' Check1 is the only control that becomes enabled; the default False reverses all of this.
        Frame1.Enabled = Not Flag
        GroupBox1.Enabled = Not Flag
        ProgressBar1.Visible = Flag
        Command1.Enabled = Not Flag
        Command3.Enabled = Not Flag
        Check1.Enabled = Flag

    End Sub

    Private Overloads Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        _isClosing = True
    End Sub
End Class
