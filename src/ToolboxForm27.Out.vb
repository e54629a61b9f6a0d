' Kept out of the build: the help link's text and title, tag462 and tag9, stand in no file.
Partial Public Class ToolboxForm27
    Private Sub OnHelpLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox(tag462, MsgBoxStyle.Information, tag9)
    End Sub
End Class
