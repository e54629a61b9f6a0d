' Two links show resource text in a message box, one opens a web page through openbrowser, and the
' radio pair switches which controls are usable; each handler sends exceptions to
' ExcelHelper.MsgErr.
Imports System.Threading.Thread
Imports ExcelTools

Partial Public Class ImageDownloadForm
    Inherits System.Windows.Forms.Form

    Private Sub OnHelpLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Exceptions go to ExcelHelper.MsgErr and are not rethrown, so a failure here does not
        ' leave the handler.
        Try
            MsgBox(My.Resources.小众软件官网图片)
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnWebsiteLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            Call openbrowser("http://weibo.com/u/5315599581")
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Clicks on either radio button run this, so the state is always recomputed from
    ''' RadioButton1.Checked.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        Try
            ' Checked enables the button, checkbox and URL box and disables both option panels;
            ' unchecked does the reverse, so the two groups are never enabled together.
            Dim mPb As Boolean = RadioButton1.Checked
            ActionButton.Enabled = mPb
            ChkOnlyPic.Enabled = mPb
            UrlTextBox.Enabled = mPb
            SkipOptionPanel.Enabled = Not mPb
            ResumeOptionPanel.Enabled = Not mPb
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnAboutLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            MsgBox(My.Resources.小众软件官网一些图片的说明)
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
