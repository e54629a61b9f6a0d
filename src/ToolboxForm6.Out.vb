' Out of the build: ToolboxForm6's link handler, which opens ScrollRangeForm, a form no file
' declares under any name. The rest of the class is in the build.
Partial Public Class ToolboxForm6

    Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.Close()


        ' Shown modeless as a separate form.
        Dim X = New ScrollRangeForm
        X.Text = ""
        X.Show()

    End Sub
End Class
