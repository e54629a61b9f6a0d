' Out of the build: ToolboxForm11's handlers whose targets stand in no file — TransferFile (the
' help topic of the open tab), ExcelHelper.RunAction and ProcessValue — so no button is wired to
' them. The rest of the class is in the build.
Partial Public Class ToolboxForm11

    Private Sub OnHelpClick(ByVal a As Object, ByVal b As System.EventArgs)
        TransferFile(LookupText(109560), TabControl1.SelectedTab.Text)
    End Sub

    Private Sub OnActionButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.RunAction(Me)
    End Sub

    Private Sub OnRefreshButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ProcessValue(Me)
    End Sub
End Class
