' Out of the build: ToolboxForm31, the form this link opens, is declared in no file (see README).
Partial Public Class WorksheetToolForm

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim UrlFY_ZJHG As New ToolboxForm31
        UrlFY_ZJHG.Text = "说明：更多sample_user"
        UrlFY_ZJHG.Show()
    End Sub
End Class
