' Switches the form's controls between an idle and a busy state, records that a close was
' requested, and keeps dependent controls in step with a checkbox and the option buttons. Each
' handler only reads or writes form state, so any code that runs long work must call
' SetControlsEnabled before and after it.
Partial Public Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    Public WithEvents AllFilesRadio As System.Windows.Forms.RadioButton
    Public WithEvents SelectedFilesRadio As System.Windows.Forms.RadioButton
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents XHtext As System.Windows.Forms.TextBox
    Public WithEvents Option6 As System.Windows.Forms.RadioButton
    Public WithEvents SHtext As System.Windows.Forms.TextBox
    Public WithEvents Option5 As System.Windows.Forms.RadioButton
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents NameFilterBox As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' Only the flag is set here, and e.Cancel is left unchanged, so the form still closes.
        Me._closeRequested = True
    End Sub

    Private Sub SetControlsEnabled(Optional ByVal busy As Boolean = False)
        ' With no argument busy is False, which re-enables every control listed and hides the
        ' progress bar, while SetControlsEnabled(True) does the reverse.
        Me.GroupBox6.Enabled = Not busy
        Me.GroupBox2.Enabled = Not busy
        Me.SSTab1.Enabled = Not busy
        Me.ProgressBar1.Visible = busy
        Me.Button1.Enabled = Not busy
    End Sub

    Private Sub RefreshGroupVisibility(ByVal sender As Object, ByVal e As EventArgs)
        ' The two checks cover both cases, so GroupBox1 always ends up visible exactly when Achk
        ' is checked.
        If Not Me.Achk.Checked Then
            Me.GroupBox1.Visible = False
        End If
        If Me.Achk.Checked Then
            Me.GroupBox1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mouse and key changes both go through UpdateFuzzyCheckEnabled.
    ''' </summary>
    Private Sub OnOptionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateFuzzyCheckEnabled()
    End Sub

    Private Sub OnOptionKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' This runs on every key press, including keys that leave the selection unchanged.
        UpdateFuzzyCheckEnabled()
    End Sub
End Class
