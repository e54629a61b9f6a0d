' Handles the form's load, close and Close-button events, and switches its controls between an
' editable state and a busy state that shows progress bars; it sets the shared _isClosing and
' _isInitialized flags.
Partial Public Class ToolboxForm33
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True disables the options group and Button1 and shows the progress bar; the default False
    ''' does the reverse, and ZC_tGZB is cleared either way.
    ''' </summary>
    Private Sub SetOptionsEnabled(Optional ByVal A As Boolean = False)
        Me.GroupBox1.Enabled = Not A
        Me.ZC_ProgressBar1.Visible = A
        Me.Button1.Enabled = Not A
        Me.ZC_tGZB.Text = ""
    End Sub
    Private Sub SetPanelEnabled(Optional ByVal A As Boolean = False)
        Me.TabPage1.Enabled = Not A
        Me.TabPage2.Enabled = Not A
        Me.PL_GroupBox1.Enabled = Not A
        Me.PL_GroupBox2.Enabled = Not A
        Me.PL_ProgressBar1.Visible = A
        Me.PL_ProgressBar2.Visible = A
        Me.Button1.Enabled = Not A
    End Sub
    Private Overloads Sub OnFormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The flag is set before the Excel calls, so it holds even if they throw; the
            ' exception is swallowed and closing continues.
            _isClosing = True
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub OnFormLoad(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        _isInitialized = False
    End Sub
    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub
End Class
