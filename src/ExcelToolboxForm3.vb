' Form logic that flags close requests, toggles a busy state and delegates setup to
' ExcelTools.ExcelHelper.SetupForm.
Partial Public Class ExcelToolboxForm3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        _closeRequested = True
    End Sub

    ''' <summary>
    ''' Calling with no argument re-enables the controls and hides ProgressBar1, because isPending
    ''' defaults to False.
    ''' </summary>
    Private Sub SetBusyState(Optional isPending As Boolean = False)
        TabControl1.Enabled = Not isPending
        GroupBox1.Enabled = Not isPending
        ProgressBar1.Visible = isPending
        Button1.Enabled = Not isPending
    End Sub

    Private Sub RunInitialization(sender As Object, e As EventArgs)
        ExcelTools.ExcelHelper.SetupForm(Me)
    End Sub

End Class
