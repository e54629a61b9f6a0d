' Out of the build: the naming-pattern links (linkMMFS, KS_linkMMFS) open FileNameForm, which no
' file declares under any name; the pattern it would set is what SetFileName reads.
Partial Public Class ExcelToolboxForm6

    Private Sub OnLinkMmfsClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim NewMMFS As New FileNameForm
        NewMMFS.ShowDialog()
    End Sub

End Class
