' Out of the build: WCTool, whose Link this link label shows, is declared in no file (see README).
Partial Class ToolboxForm13

    Private Sub OnLinkLabelClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox(WCTool.Link, 64, Title)
    End Sub
End Class
