' Kept out of the build: Deletedatas stands in no file under any name, and nothing tells what it
' deletes.
Partial Public Class ToolboxForm18
    Private Sub OnLinkLabelClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Deletedatas(False)
    End Sub
End Class
